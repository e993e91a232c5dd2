' Keeps the article module's settings in one object: the constructor runs VorgebenLesen once,
' which fills each property from its store, and the rest of the program then reads the properties.
' Properties whose setter calls VorgabenSchreiben save on every assignment. VorgebenLesen assigns
' some values through Me and so writes them straight back, while others are assigned to the
' backing field and are not rewritten. Several values are derived rather than stored: the three
' search-mode flags come from Artikel_Aufruf, the VAT factors from two percentage rates through
' GetMwstFaktor, and EKPreiseAnzeigen from the current access rights. Option Compare Text makes
' string comparisons here, including Select Case on format names and VAT kinds, ignore case.
Option Compare Text

#Region "Imports"

Imports Quatero.Basis
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Forms
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.WPF

#End Region

''' <summary>
''' Holds the article module settings. The constructor loads them from the machine-wide registry
''' (HKLM_EvrovanData), the per-user registry (HKCU_EvrovanAppData, only for Artikel_Aufruf) and the
''' shared defaults. Setters that call VorgabenSchreiben save at once, while plain auto properties
''' change only memory.
''' </summary>
Public Class Artikel_GlobalVar
    Inherits Quatero.Artikel.Utilities.Artikel_GlobalVar


#Region "Properties"


    Private m_GanzeNummerSuchen As Boolean
    ''' <summary>
    ''' GanzeNummerSuchen, TeilNummerSuchen and NächsteNummerSuchen each test Artikel_Aufruf for one
    ''' value (1, 2 or 3). At most one of them is True at a time, and any other value of
    ''' Artikel_Aufruf makes all three False. The getter does not read the m_GanzeNummerSuchen
    ''' field.
    ''' </summary>
    Public ReadOnly Property GanzeNummerSuchen() As Boolean
        Get
            Return Me.Artikel_Aufruf = 1
        End Get
    End Property

    ''' <remarks> Nur Verkaufte Artikel werden angezeigt </remarks>
    Public Property Artikel_NurVerkaufte() As Boolean

    ''' <summary>
    ''' Saved with LokalerWert True, so it goes to HKLM_EvrovanData, the same section VorgebenLesen
    ''' reads it from with default C:\UGS. Loading assigns m_UGSPfad directly, so a load does not
    ''' rewrite the value.
    ''' </summary>
    Public Property UGSPfad() As String
        Get
            Return m_UGSPfad
        End Get
        Set(ByVal Value As String)
            m_UGSPfad = Value
            VorgabenSchreiben("UGSPfad", m_UGSPfad, "string", True)
        End Set
    End Property

    Public Property Artikel_VKFaktor_Warengruppen() As Double

    Public Enum MaskenModus
        Spalten
        Liste
        Einzel
        Händler
    End Enum
    Public Enum ArtikelPreisarten
        Netto
        Brutto
        Werks
    End Enum

    Public Enum eVerwendungsZweck_Makro
        Überall
        Mobiler_Auftrag
        Zeiterfassung
    End Enum
    Public Property objMakroBearbeitungsFenster As Object
    Private m_UGSPfad As String

    ''' <summary>
    ''' Plain property with no persistence. The constructor sets it to 3 and VorgebenLesen then
    ''' overwrites it from HKCU_EvrovanAppData. Changing it later switches the three search-mode
    ''' flags at once but is not saved.
    ''' </summary>
    Public Property Artikel_Aufruf() As Integer

    Public ReadOnly Property TeilNummerSuchen() As Boolean
        Get
            Return Me.Artikel_Aufruf = 2
        End Get
    End Property

    Public ReadOnly Property NächsteNummerSuchen() As Boolean
        Get
            Return Me.Artikel_Aufruf = 3
        End Get
    End Property

    Private m_InventurDatum As Date
    ''' <summary>
    ''' Set only while loading, from a string in HKLM_EvrovanData converted by
    ''' UtilDate.StringToDate. No member here writes it, so it stays fixed for the life of the
    ''' object.
    ''' </summary>
    Public ReadOnly Property InventurDatum() As Date
        Get
            Return m_InventurDatum
        End Get
    End Property

    Private m_PfadFürBilder As String
    ''' <summary>
    ''' Every read checks for the folder and creates it when it is missing, so callers get an
    ''' existing directory back without their own check. CreateDirectory throws on an empty or
    ''' invalid path; VorgebenLesen replaces an empty stored value beforehand. The setter omits
    ''' LokalerWert, so it saves to the shared defaults, the same store VorgebenLesen reads.
    ''' </summary>
    Public Property PfadFürBilder() As String
        Get
            Dim Pfad As String
            Pfad = m_PfadFürBilder
            If Not System.IO.Directory.Exists(Pfad) Then
                System.IO.Directory.CreateDirectory(Pfad)
            End If
            Return Pfad
        End Get
        Set(ByVal Value As String)
            m_PfadFürBilder = Value
            VorgabenSchreiben("Artikel_PfadFuerBilder", Value, "string")
        End Set
    End Property
    Private m_SuchHändler_Finder As String
    ''' <summary>
    ''' A Nothing field is returned as "", so callers can compare or concatenate without a null
    ''' check. The setter saves to HKLM_EvrovanData, where VorgebenLesen reads it back with default
    ''' "0001".
    ''' </summary>
    Public Property SuchHändler_Finder() As String
        Get
            If m_SuchHändler_Finder Is Nothing Then
                Return ""
            Else
                Return m_SuchHändler_Finder
            End If
        End Get
        Set(ByVal Value As String)
            m_SuchHändler_Finder = Value
            VorgabenSchreiben("SuchHaendler_Finder", Value, "string", True)
        End Set
    End Property
    Private m_SuchHändler As String
    ''' <summary>
    ''' Same pattern as SuchHändler_Finder: Nothing is read as "". The value is saved under
    ''' SuchHaendler in HKLM_EvrovanData and loaded from there with default "0001".
    ''' </summary>
    Public Property SuchHändler() As String
        Get
            If m_SuchHändler Is Nothing Then
                Return ""
            Else
                Return m_SuchHändler
            End If
        End Get
        Set(ByVal Value As String)
            m_SuchHändler = Value
            VorgabenSchreiben("SuchHaendler", Value, "string", True)
        End Set
    End Property
    Private m_Datanorm_PfadClientServer As String
    Private m_Datanorm_PfadServer As String
    ''' <summary>
    ''' The two Datanorm path setters only change memory. Their values come from the shared defaults
    ''' in VorgebenLesen, which also collapses a doubled backslash after the drive letter.
    ''' </summary>
    Public Property Datanorm_PfadServer() As String
        Get
            Return m_Datanorm_PfadServer
        End Get
        Set(ByVal Value As String)
            m_Datanorm_PfadServer = Value
        End Set
    End Property
    Public Property Datanorm_PfadClientServer() As String
        Get
            Return m_Datanorm_PfadClientServer
        End Get
        Set(ByVal Value As String)
            m_Datanorm_PfadClientServer = Value
        End Set
    End Property

    Public Property InterexRegal() As Boolean

    Public Property IntertexPort() As String

    Public Property IntertexServer() As String

    Public Property IntertexDebugOn() As Boolean

    Public Property Artikel_LagerEigenenHändlerBuchen() As Boolean

    Private m_DoozerPfad As String
    ''' <summary>
    ''' The setter passes "String" with a capital letter. It still reaches Case "string" in
    ''' VorgabenSchreiben because Option Compare Text ignores case. VorgebenLesen assigns through
    ''' this property, so every load writes the value back to HKLM_EvrovanData.
    ''' </summary>
    Public Property DoozerPfad() As String
        Get
            Return m_DoozerPfad
        End Get
        Set(ByVal Value As String)
            m_DoozerPfad = Value
            VorgabenSchreiben("DoozerPfad", Value, "String", True)
        End Set
    End Property
    ''' <summary>
    ''' Public field loaded from the shared defaults with default "". Assigning it later is not
    ''' saved.
    ''' </summary>
    Public AUFTR_VorgabeMinutenWahl As String

    Public Property ArtikelMakro_TestModus() As Boolean

    Public Property VerplantFuerProjekt_MitReferenzen As Boolean

    Private m_Artikel_MwstSatz_Voll As Double 'Wert wird in % gespeichert, Beispiel 15,2
    ''' <summary>
    ''' Like the full rate, this half rate is a percentage. Both come from Globals in VorgebenLesen,
    ''' with 19 and 7 when NZ finds no value, and GetMwstFaktor converts them into factors.
    ''' </summary>
    Private m_Artikel_MwstSatz_Halb As Double

    Private m_ArtikelSuchenTextSuche As Boolean
    Private m_ArtikelSuchenBeiEingabe As Boolean
    Private m_Artikel_Eigene_HKZ As String
    Private m_Artikel_Eigene_HKZ_Einbeziehen As Boolean

    Private m_Artikel_SuchenMitEkBerechnung As Boolean
    Private m_Artikel_Finder_Sortierung As Integer
    Private m_Artikel_MitKupferzuschlag As Boolean
    Private m_ArtikelSuchenUnscharfesSuchwort As Boolean
    Private m_ArtikelSuchenMitBestellNr As Boolean
    Private m_Artikel_SuchenNurEigeneMakros As Boolean
    Private m_Artikel_MaxInSuchListe As Long
    Private m_Artikel_SuchForm_AnzahlArtikel As Integer
    Private m_ArtikelSuchenFensterAuf As Boolean
    Private m_ArtikelSuchenMitArtikelNr As Boolean
    Private m_ArtikelSuchenMitMatchcode As Boolean
    Private m_ArtikelSuchenMitKurz1 As Boolean, m_ArtikelSuchenMitKurz2 As Boolean, m_ArtikelSuchenMitKurz3 As Boolean
    Private m_ArtikelSuchenMitAlternativNr As Boolean
    Private m_ArtikelSuchenMitEuroNr As Boolean
    Private m_StandardHändler As String
    Private m_NurAktuellerHändler As Boolean
    Private m_Artikel_Finder_Sortierung_DESC As Boolean
    ''' <summary>
    ''' The Lager_, Data_ and similar flags below are plain auto properties. VorgebenLesen fills
    ''' them from the shared defaults or the registry, and later changes stay in memory only.
    ''' </summary>
    Public Property Lager_DurchEKInArtikelStammEintragen As Boolean

    Public Property LagerBeiMinusMelden As Boolean

    Public Property Lager_WertErmittelnFürAnzeige() As Boolean

    Public Property Lager_Buchungsprotokoll() As Integer

    Public Property Data_LagerLöschen() As Boolean
    Public Property Data_LohnMinutenErsetzen() As Boolean
    Public Property Data_KurztextÄndern() As Boolean
    Public Property Data_FaktorLohnÄndern() As Boolean
    Public Property Data_GesperrtePreiseNichtÄndern() As Boolean
    Public Property Data_MatchcodeÄndern() As Boolean
    Public Property Data_MitHistorie() As Boolean

    Public Property ZuschlagsMultiAuchFuerListe() As Boolean

    Public Property Artikel_Kupferpreis() As Double


    ''' <remarks> Zum Beispiel in die EurPreiseEintragen werden die Preise in hauswährung gespeichert. </remarks>
    Public Property Hauswährung() As Integer


    ''' <remarks> Standart lager, wenn kein Lager angegeben. </remarks>
    Public Property Hauptlager() As Integer

    '20191211
    ''' <remarks> Wird ein Lagerartikel geändert, wird der "Gleich Lagerbestand" mitgeändert </remarks>
    Public Property BeiBestandGleichBuchen() As Boolean

    Public Property Lager_VerplantMitReferenzArtikel() As Boolean

    Public Property Lager_BestelltMitReferenzMengen() As Boolean

#Region "Artikel Import Sql"

    ''' <summary>
    ''' Unlike the other ArtImportSql settings, these two connect strings are plain properties. They
    ''' are read from the shared defaults with "" as fallback and are never saved from here.
    ''' </summary>
    Public Property ArtImportSql_ConnectString As String

    Public Property ArtImportSql_DBConnectString As String

    Private m_ArtImportSql_Server As String
    ''' <summary>
    ''' Each ArtImportSql setter saves with LokalerWert False, so it goes to the shared defaults
    ''' that VorgebenLesen reads. Because loading assigns through these setters, each load rewrites
    ''' every one of them, and a missing string is stored back as "".
    ''' </summary>
    Public Property ArtImportSql_Server As String
        Get
            Return m_ArtImportSql_Server
        End Get
        Set(value As String)
            m_ArtImportSql_Server = value
            VorgabenSchreiben("ArtImportSql_Server", value, "string", False)
        End Set
    End Property

    Private m_ArtImportSql_Instanz As String
    Public Property ArtImportSql_Instanz As String
        Get
            Return m_ArtImportSql_Instanz
        End Get
        Set(value As String)
            m_ArtImportSql_Instanz = value
            VorgabenSchreiben("ArtImportSql_Instanz", value, "string", False)
        End Set
    End Property

    Private m_ArtImportSql_Datenbank As String
    Public Property ArtImportSql_Datenbank As String
        Get
            Return m_ArtImportSql_Datenbank
        End Get
        Set(value As String)
            m_ArtImportSql_Datenbank = value
            VorgabenSchreiben("ArtImportSql_Datenbank", value, "string", False)
        End Set
    End Property

    Private m_ArtImportSql_TCPIP As Boolean
    Public Property ArtImportSql_TCPIP As Boolean
        Get
            Return m_ArtImportSql_TCPIP
        End Get
        Set(value As Boolean)
            m_ArtImportSql_TCPIP = value
            VorgabenSchreiben("ArtImportSql_TCPIP", value, "boolean", False)
        End Set
    End Property

    Private m_ArtImportSql_Trusted As Boolean
    Public Property ArtImportSql_Trusted As Boolean
        Get
            Return m_ArtImportSql_Trusted
        End Get
        Set(value As Boolean)
            m_ArtImportSql_Trusted = value
            VorgabenSchreiben("ArtImportSql_Trusted", value, "boolean", False)
        End Set
    End Property

    Private m_ArtImportSql_Benutzer As String
    Public Property ArtImportSql_Benutzer As String
        Get
            Return m_ArtImportSql_Benutzer
        End Get
        Set(value As String)
            m_ArtImportSql_Benutzer = value
            VorgabenSchreiben("ArtImportSql_Benutzer", value, "string", False)
        End Set
    End Property

    Private m_ArtImportSql_Passwort As String
    Public Property ArtImportSql_Passwort As String
        Get
            Return m_ArtImportSql_Passwort
        End Get
        Set(value As String)
            m_ArtImportSql_Passwort = value
            VorgabenSchreiben("ArtImportSql_Passwort", value, "string", False)
        End Set
    End Property

    Private m_ArtImportSql_AlleHändler As Boolean
    Public Property ArtImportSql_AlleHändler As Boolean
        Get
            Return m_ArtImportSql_AlleHändler
        End Get
        Set(value As Boolean)
            m_ArtImportSql_AlleHändler = value
            VorgabenSchreiben("ArtImportSql_AlleHändler", value, "boolean", False)
        End Set
    End Property

    Private m_ArtImportSql_AlleHändler_lokalLöschen As Boolean
    Public Property ArtImportSql_AlleHändler_lokalLöschen As Boolean
        Get
            Return m_ArtImportSql_AlleHändler_lokalLöschen
        End Get
        Set(value As Boolean)
            m_ArtImportSql_AlleHändler_lokalLöschen = value
            VorgabenSchreiben("ArtImportSql_AlleHändler_lokalLöschen", value, "boolean", False)
        End Set
    End Property

    Private m_ArtImportSql_Händler As String
    Public Property ArtImportSql_Händler As String
        Get
            Return m_ArtImportSql_Händler
        End Get
        Set(value As String)
            m_ArtImportSql_Händler = value
            VorgabenSchreiben("ArtImportSql_Händler", value, "string", False)
        End Set
    End Property

    Private m_ArtImportSql_HändlerNicht As String
    Public Property ArtImportSql_HändlerNicht As String
        Get
            Return m_ArtImportSql_HändlerNicht
        End Get
        Set(value As String)
            m_ArtImportSql_HändlerNicht = value
            VorgabenSchreiben("ArtImportSql_HändlerNicht", value, "string", False)
        End Set
    End Property

    Private m_ArtImportSql_Aufschlag As Double
    ''' <summary>
    ''' Saved in "double" format, so VorgabenSchreiben converts the value with UtilDouble.NZ before
    ''' storing it.
    ''' </summary>
    Public Property ArtImportSql_Aufschlag As Double
        Get
            Return m_ArtImportSql_Aufschlag
        End Get
        Set(value As Double)
            m_ArtImportSql_Aufschlag = value
            VorgabenSchreiben("ArtImportSql_Aufschlag", value, "double", False)
        End Set
    End Property

    Private m_ArtImportSql_MiTLager As Boolean
    Public Property ArtImportSql_MiTLager As Boolean
        Get
            Return m_ArtImportSql_MiTLager
        End Get
        Set(value As Boolean)
            m_ArtImportSql_MiTLager = value
            VorgabenSchreiben("ArtImportSql_MiTLager", value, "boolean", False)
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Backing field of DatanormOrdnerPfad. VorgebenLesen sets it directly, so the initial read is
    ''' not saved.
    ''' </summary>
    Private m_DatanormOrdnerPfad As String

    Public Property LangTextMitZollNummer() As Boolean

    Public Property LangTextMitGewicht() As Boolean

    Public Property LangTextMitUrsprungsland() As Boolean

    Public Property LangTextMiteClATss() As Boolean

    Public Property LangTextMitpräferenziellerUrsprung() As Boolean

    Private m_Artikel_TextSucheAufgebaut As Boolean

#End Region

#Region "Private Methods"


#Region "Vorgeben lesen und Schreiben"

    ''' <summary>
    ''' Read-only. VorgebenLesen loads it from the shared defaults with default True; the companion
    ''' code Artikel_Eigene_HKZ defaults to "0001".
    ''' </summary>
    Public ReadOnly Property Artikel_Eigene_HKZ_Einbeziehen() As Boolean
        Get
            Return m_Artikel_Eigene_HKZ_Einbeziehen
        End Get
    End Property


    Public ReadOnly Property Artikel_Eigene_HKZ() As String
        Get
            Return m_Artikel_Eigene_HKZ
        End Get
    End Property


    ''' <summary>
    ''' The setter saves under the key Artikel_Suche_DatenGleichAnzeigen, not under the property
    ''' name, in "int" format to HKLM_EvrovanData. VorgebenLesen reads that same key with
    ''' RegistryBool.
    ''' </summary>
    Public Property ArtikelSuchenBeiEingabe() As Boolean
        Get
            Return m_ArtikelSuchenBeiEingabe
        End Get
        Set(ByVal Value As Boolean)
            m_ArtikelSuchenBeiEingabe = Value
            VorgabenSchreiben("Artikel_Suche_DatenGleichAnzeigen", Value, "int", True)
        End Set
    End Property


    ''' <summary>
    ''' When UtilInt.NumLeer reports the stored order as empty, the getter sets it to 2 in memory
    ''' only and returns it converted to ArtikelSuche.eSucheSortieren. For example, a registry value
    ''' of 0 is loaded as 0. VorgebenLesen saves 2 to the registry, and the first read here replaces
    ''' the field with 2 if NumLeer treats 0 as empty.
    ''' </summary>
    Public ReadOnly Property Sortierung_ArtikelSuche() As ArtikelSuche.eSucheSortieren
        Get
            If UtilInt.NumLeer(m_Artikel_Finder_Sortierung) Then
                m_Artikel_Finder_Sortierung = 2
            End If
            Return m_Artikel_Finder_Sortierung
        End Get
    End Property


    ''' <summary>
    ''' Loaded from HKLM_EvrovanData with default False. No member here changes it.
    ''' </summary>
    Public ReadOnly Property Sortierung_ArtikelSuche_Absteigend() As Boolean
        Get
            Return m_Artikel_Finder_Sortierung_DESC
        End Get
    End Property

    ''' <summary>
    ''' Returns False on every call, whatever VorgebenLesen loaded into
    ''' m_Artikel_SuchenMitEkBerechnung.
    ''' </summary>
    Public ReadOnly Property Artikel_SuchenMitEkBerechnung() As Boolean
        Get
            Return False
        End Get
    End Property


    ''' <summary>
    ''' Loaded from the registry key AktuellerHaendler with default "0001". A Nothing field is
    ''' returned as "".
    ''' </summary>
    Public ReadOnly Property StandardHändler() As String
        Get
            If m_StandardHändler Is Nothing Then
                Return ""
            Else
                Return m_StandardHändler
            End If
        End Get
    End Property

    Public ReadOnly Property Artikel_SuchenNurEigeneMakros() As Boolean
        Get
            Return m_Artikel_SuchenNurEigeneMakros
        End Get
    End Property


    ''' <remarks> Bei Massencode auf 2-Stelle verhindern </remarks>
    Public ReadOnly Property Artikel_MaxInSuchListe() As Integer
        Get
            ' The field is a Long and is narrowed to Integer on return. It is loaded from
            ' HKLM_EvrovanData with default 100.
            Return m_Artikel_MaxInSuchListe
        End Get
    End Property


    ''' <summary>
    ''' Each search-field flag from here to ArtikelSuchenMitEuroNr saves to HKLM_EvrovanData in
    ''' "int" format. VorgebenLesen reads the same key back through RegistryBool, with its own
    ''' default per key.
    ''' </summary>
    Public Property ArtikelSuchenMitBestellNr() As Boolean
        Get
            Return m_ArtikelSuchenMitBestellNr
        End Get
        Set(ByVal Value As Boolean)
            m_ArtikelSuchenMitBestellNr = Value
            VorgabenSchreiben("Artikel_SuchenMitBestellNr", Value, "int", True)
        End Set
    End Property
    Public Property ArtikelSuchenMitArtikelNr() As Boolean
        Get
            Return m_ArtikelSuchenMitArtikelNr
        End Get
        Set(ByVal Value As Boolean)
            m_ArtikelSuchenMitArtikelNr = Value
            VorgabenSchreiben("Artikel_SuchenMitArtikelNr", Value, "int", True)
        End Set
    End Property
    Public Property ArtikelSuchenTextSuche() As Boolean
        Get
            Return m_ArtikelSuchenTextSuche
        End Get
        Set(ByVal Value As Boolean)
            m_ArtikelSuchenTextSuche = Value
            VorgabenSchreiben("ArtikelSuchenTextSuche", Value, "int", True)
        End Set
    End Property

    Public Property ArtikelSuchenMitMatchcode() As Boolean
        Get
            Return m_ArtikelSuchenMitMatchcode
        End Get
        Set(ByVal Value As Boolean)
            m_ArtikelSuchenMitMatchcode = Value
            VorgabenSchreiben("Artikel_SuchenMitMatchcode", Value, "int", True)
        End Set
    End Property

    Public Property ArtikelSuchenMitKurz1() As Boolean
        Get
            Return m_ArtikelSuchenMitKurz1
        End Get
        Set(ByVal Value As Boolean)
            m_ArtikelSuchenMitKurz1 = Value
            VorgabenSchreiben("Artikel_SuchenMitKurz1", Value, "int", True)
        End Set
    End Property

    Public Property ArtikelSuchenMitKurz2() As Boolean
        Get
            Return m_ArtikelSuchenMitKurz2
        End Get
        Set(ByVal Value As Boolean)
            m_ArtikelSuchenMitKurz2 = Value
            VorgabenSchreiben("Artikel_SuchenMitKurz2", Value, "int", True)
        End Set
    End Property

    Public Property ArtikelSuchenMitKurz3() As Boolean
        Get
            Return m_ArtikelSuchenMitKurz3
        End Get
        Set(ByVal Value As Boolean)
            m_ArtikelSuchenMitKurz3 = Value
            VorgabenSchreiben("Artikel_SuchenMitKurz3", Value, "int", True)
        End Set
    End Property

    Public Property ArtikelSuchenMitAlternativNr() As Boolean
        Get
            Return m_ArtikelSuchenMitAlternativNr
        End Get
        Set(ByVal Value As Boolean)
            m_ArtikelSuchenMitAlternativNr = Value
            VorgabenSchreiben("Artikel_SuchenMitAlternativNr", Value, "int", True)
        End Set
    End Property

    Public Property ArtikelSuchenMitEuroNr() As Boolean
        Get
            Return m_ArtikelSuchenMitEuroNr
        End Get
        Set(ByVal Value As Boolean)
            m_ArtikelSuchenMitEuroNr = Value
            VorgabenSchreiben("Artikel_SuchenMitEuroNr", Value, "int", True)
        End Set
    End Property

    ''' <summary>
    ''' Read-only. Loaded from HKLM_EvrovanData with default False.
    ''' </summary>
    Public ReadOnly Property NurAktuellerHändler() As Boolean
        Get
            Return m_NurAktuellerHändler
        End Get
    End Property


    Public ReadOnly Property ArtikelSuchenFensterAuf() As Boolean
        Get
            Return m_ArtikelSuchenFensterAuf
        End Get
    End Property


    ''' <summary>
    ''' Saved as an int to HKLM_EvrovanData and loaded from there with default 100.
    ''' </summary>
    Public Property Artikel_SuchForm_AnzahlArtikel() As Integer
        Get
            Return m_Artikel_SuchForm_AnzahlArtikel
        End Get
        Set(ByVal Value As Integer)
            m_Artikel_SuchForm_AnzahlArtikel = Value
            VorgabenSchreiben("Artikel_SuchForm_AnzahlArtikel", Value, "int", True)
        End Set
    End Property


    ''' <remarks> Für die Matchcodesuche, Wenn nichts gefunden, suchen durch Entfernen von Zeichen vom ende des Wortes </remarks>
    Public ReadOnly Property ArtikelSuchenUnscharfesSuchwort() As Boolean
        Get
            ' Returns False on every call; the value loaded into m_ArtikelSuchenUnscharfesSuchwort
            ' is not used here.
            Return False
        End Get
    End Property


    ''' <remarks> Beim Warenwirtschaftlischen Kalkulieren mit KupferprovB Archiv 1203 keine KupferZuschlagsberechnung </remarks>
    Public ReadOnly Property Artikel_MitKupferzuschlag() As Boolean
        Get
            ' Returns True on every call; the value loaded into m_Artikel_MitKupferzuschlag is not
            ' used here.
            Return True
        End Get
    End Property

    ''' <summary>
    ''' The setter saves with LokalerWert True to HKLM_EvrovanData under OrdnerPfad. VorgebenLesen
    ''' reads OrdnerPfad from the shared defaults, which per VorgabenSchreiben's rule is a different
    ''' store.
    ''' </summary>
    Public Property DatanormOrdnerPfad() As String
        Get
            Return m_DatanormOrdnerPfad
        End Get
        Set(ByVal Value As String)
            m_DatanormOrdnerPfad = Value
            VorgabenSchreiben("OrdnerPfad", m_DatanormOrdnerPfad, "string", True)
        End Set
    End Property


    ''' <summary>
    ''' Saved as a boolean to the shared defaults, the store VorgebenLesen reads. Since loading
    ''' assigns through this setter, every load writes the value back.
    ''' </summary>
    Public Property Artikel_TextSucheAufgebaut() As Boolean
        Get
            Return m_Artikel_TextSucheAufgebaut
        End Get
        Set(ByVal Value As Boolean)
            m_Artikel_TextSucheAufgebaut = Value
            VorgabenSchreiben("Artikel_TextSucheAufgebaut", Value, "boolean", False)
        End Set
    End Property

    ''' <summary>
    ''' Checked against the access rights on every read and not cached, so a change of rights shows
    ''' up at the next read.
    ''' </summary>
    Public ReadOnly Property EKPreiseAnzeigen() As Boolean
        Get
            Return Quatero.Basis.ZugriffRecht.Berechtigt(Quatero.Basis.ZugriffRecht.ZurgriffsRechtTyp.EKPreise_ansehen)
        End Get
    End Property

    ''' <summary>
    ''' DatenFormat picks both the conversion (UtilString, UtilInt, UtilDouble or UtilBool .NZ) and
    ''' which pair of stores to use, and LokalerWert then picks one store of that pair. An unknown
    ''' format shows a message box and saves nothing. Matching is case-insensitive under Option
    ''' Compare Text, so "String" works like "string". Registry wrappers are created fresh on each
    ''' call.
    ''' </summary>
    Private Sub VorgabenSchreiben(ByVal Key As String, ByVal Value As Object, ByVal DatenFormat As String, Optional ByVal LokalerWert As Boolean = False)
        Dim reg_HKLM_EvrovanData_String As New RegistryStr(RegistrySection.HKLM_EvrovanData)
        Dim reg_HKLM_EvrovanData_Bool As New RegistryBool(RegistrySection.HKLM_EvrovanData)
        Dim reg_HKLM_EvrovanData_Int As New RegistryInt(RegistrySection.HKLM_EvrovanData)
        Dim reg_HKLM_EvrovanData_Double As New RegistryDouble(RegistrySection.HKLM_EvrovanData)
        Dim WertStr As String
        Dim WertInt As Integer
        Dim WertDouble As Double
        Dim WertBool As Boolean
        Dim vg_Int As New VorgabeInt
        Dim vg_Double As New VorgabeDouble
        Dim vg_Bool As New VorgabeBool
        Dim vg_Str As New VorgabeStr
        Select Case DatenFormat
            Case "string"
                WertStr = UtilString.NZ(Value)
                ' LokalerWert True writes to the machine-wide registry section HKLM_EvrovanData.
                ' False writes to the shared defaults read through VorgabeStr, VorgabeInt,
                ' VorgabeDouble and VorgabeBool. A value written here is only found again by a
                ' read against the same store.
                If LokalerWert Then
                    reg_HKLM_EvrovanData_String.SaveSetting(Key, WertStr)
                Else
                    VorgabeStr.SaveVorgabewert(Key, WertStr)
                End If
            Case "int"
                WertInt = UtilInt.NZ(Value)
                If LokalerWert Then
                    reg_HKLM_EvrovanData_Int.SaveSetting(Key, WertInt)
                Else
                    VorgabeInt.SaveVorgabewert(Key, WertInt)
                End If

            Case "double"
                WertDouble = UtilDouble.NZ(Value)
                If LokalerWert Then
                    reg_HKLM_EvrovanData_Double.SaveSetting(Key, WertDouble)
                Else
                    VorgabeDouble.SaveVorgabewert(Key, WertDouble)
                End If

            Case "boolean"
                WertBool = UtilBool.NZ(Value)
                If LokalerWert Then
                    reg_HKLM_EvrovanData_Bool.SaveSetting(Key, WertBool)
                Else
                    VorgabeBool.SaveVorgabewert(Key, WertBool)
                End If
            Case Else
                MsgBox("VorgabenSchreiben: DatenFormat nicht unterstützt")
        End Select

    End Sub

#End Region


#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Turns a stored percentage into a factor, optionally adds 1 for gross prices and optionally
    ''' scales the result back to percent. An unknown kind gives 0.
    ''' </summary>
    Public Function GetMwstFaktor(ByVal Art As String, Optional MwStFaktorFürVKBerechnung As Boolean = False, Optional MwStFaktorFürAnzeige As Boolean = False) As Double
        GetMwstFaktor = Nothing
        If TypeName(Art) = "String" Then
            ' "voll" or "1" selects the full rate, and "halb" or "2" the half rate. Option Compare
            ' Text lets "Voll" or "HALB" match as well. Any other text leaves the result at 0.
            Select Case Art
                Case "voll", "1"
                    ' The Double is turned into text, commas become dots, and Val reads the dot as
                    ' the decimal separator. For example, 15.2 shown as "15,2" becomes "15.2",
                    ' then 15.2, and divided by 100 gives 0.152.
                    GetMwstFaktor = Val(Replace(m_Artikel_MwstSatz_Voll, ",", ".")) / 100
                Case "halb", "2"
                    GetMwstFaktor = Val(Replace(m_Artikel_MwstSatz_Halb, ",", ".")) / 100
            End Select
        Else
            Select Case Art
                Case 1
                    GetMwstFaktor = Val(Replace(m_Artikel_MwstSatz_Voll, ",", ".")) / 100
                Case 2
                    GetMwstFaktor = Val(Replace(m_Artikel_MwstSatz_Halb, ",", ".")) / 100
            End Select
        End If
        ' Adding 1 happens before the scaling below. With rate 19 and both flags set, the result
        ' is 0.19 + 1 = 1.19, then 1.19 * 100 = 119. With only the display flag set it is 19. For
        ' an unknown kind with the VK flag set it is 1.
        If MwStFaktorFürVKBerechnung Then
            GetMwstFaktor += 1
        End If
        If MwStFaktorFürAnzeige Then
            GetMwstFaktor = GetMwstFaktor * 100
        End If
    End Function

    ''' <summary>
    ''' All reads sit in one Try block, so an exception stops loading at that step. Values not yet
    ''' reached keep the constructor's settings or their type defaults. The error is shown only when
    ''' App.IsDebug is set.
    ''' </summary>
    Private Sub VorgebenLesen()
        Try
            Dim reg_HKLM_EvrovanData_String As New RegistryStr(RegistrySection.HKLM_EvrovanData)
            Dim reg_HKLM_EvrovanData_Bool As New RegistryBool(RegistrySection.HKLM_EvrovanData)
            Dim reg_HKLM_EvrovanData_Int As New RegistryInt(RegistrySection.HKLM_EvrovanData)
            Dim reg_HKCU_EvrovanAppData_Int As New RegistryInt(RegistrySection.HKCU_EvrovanAppData)
            Dim Dbpath As String
            Dim vg_Str As New VorgabeStr
            ' Assigning through the property saves the value straight back to HKLM_EvrovanData. If
            ' the key is missing, "C:\" is loaded and also stored.
            Me.DoozerPfad = reg_HKLM_EvrovanData_String.GetSetting("DoozerPfad", "C:\")
            Me.AUFTR_VorgabeMinutenWahl = VorgabeStr.GetVorgabewert("AUFTR_VorgabeMinutenWahl", "")
            Me.Artikel_TextSucheAufgebaut = VorgabeBool.GetVorgabewert("Artikel_TextSucheAufgebaut", False)
            Me.Artikel_VKFaktor_Warengruppen = VorgabeDouble.GetVorgabewert("Artikel_VKFaktor_Warengruppen")
            Me.VerplantFuerProjekt_MitReferenzen = VorgabeBool.GetVorgabewert("VerplantFuerProjekt_MitReferenzen", False)
            Me.ArtikelMakro_TestModus = VorgabeBool.GetVorgabewert("ArtikelMakro_TestModus", False)
            Me.BeiBestandGleichBuchen = VorgabeBool.GetVorgabewert("BESTE_BeiBestandGleichBuchen", True)
            Me.Lager_VerplantMitReferenzArtikel = VorgabeBool.GetVorgabewert("Artikel_LagerEigenenHändlerBuchen")
            Me.Lager_BestelltMitReferenzMengen = VorgabeBool.GetVorgabewert("Artikel_LagerEigenenHändlerBuchen")

            ' These assignments go through the ArtImportSql setters, so each loaded value is saved
            ' back to the shared defaults. NZ turns a missing string into "".
            Me.ArtImportSql_Server = UtilString.NZ(VorgabeStr.GetVorgabewert("ArtImportSql_Server"), "")
            Me.ArtImportSql_Instanz = UtilString.NZ(VorgabeStr.GetVorgabewert("ArtImportSql_Instanz"), "")
            Me.ArtImportSql_Datenbank = UtilString.NZ(VorgabeStr.GetVorgabewert("ArtImportSql_Datenbank"), "")
            Me.ArtImportSql_TCPIP = VorgabeBool.GetVorgabewert("ArtImportSql_TCPIP", True)
            Me.ArtImportSql_Trusted = VorgabeBool.GetVorgabewert("ArtImportSql_Trusted", True)
            Me.ArtImportSql_Benutzer = UtilString.NZ(VorgabeStr.GetVorgabewert("ArtImportSql_Benutzer"), "")
            Me.ArtImportSql_Passwort = UtilString.NZ(VorgabeStr.GetVorgabewert("ArtImportSql_Passwort"), "")
            Me.ArtImportSql_AlleHändler = VorgabeBool.GetVorgabewert("ArtImportSql_AlleHändler", True)
            Me.ArtImportSql_AlleHändler_lokalLöschen = VorgabeBool.GetVorgabewert("ArtImportSql_AlleHändler_lokalLöschen", False)
            Me.ArtImportSql_Händler = UtilString.NZ(VorgabeStr.GetVorgabewert("ArtImportSql_Händler"), "")
            Me.ArtImportSql_HändlerNicht = UtilString.NZ(VorgabeStr.GetVorgabewert("ArtImportSql_HändlerNicht"), "")
            Me.ArtImportSql_Aufschlag = UtilDouble.NZ(VorgabeDouble.GetVorgabewert("ArtImportSql_Aufschlag"), "0")
            Me.ArtImportSql_ConnectString = UtilString.NZ(VorgabeStr.GetVorgabewert("ArtImportSql_ConnectString"), "")
            Me.ArtImportSql_DBConnectString = UtilString.NZ(VorgabeStr.GetVorgabewert("ArtImportSql_DBConnectString"), "")

            ' Assigned to the field, not the property, so loading does not write UGSPfad back.
            m_UGSPfad = reg_HKLM_EvrovanData_String.GetSetting("UGSPfad", "C:\UGS")

            ' Read from the per-user section, so each Windows user keeps their own search mode.
            ' The default 3 matches the constructor's value.
            Me.Artikel_Aufruf = reg_HKCU_EvrovanAppData_Int.GetSetting("Artikel_Aufruf", 3)

            Dim glob As New Globals
            ' MwSt rates come from Globals rather than from this module's settings. NZ falls back
            ' to 19 and 7 when Globals has no value.
            m_Artikel_MwstSatz_Voll = UtilDouble.NZ(glob.MwstVollSatz, 19)
            m_Artikel_MwstSatz_Halb = UtilDouble.NZ(glob.MwstHalbSatz, 7)

            Me.LangTextMitZollNummer = VorgabeBool.GetVorgabewert("Artikel_LangTextMitZollNummer")
            Me.LangTextMitGewicht = VorgabeBool.GetVorgabewert("Artikel_LangTextMitGewicht")
            Me.LangTextMitUrsprungsland = VorgabeBool.GetVorgabewert("Artikel_LangTextMitUrsprungsland")
            Me.LangTextMiteClATss = VorgabeBool.GetVorgabewert("Artikel_LangTextMiteClATss")
            Me.LangTextMitpräferenziellerUrsprung = VorgabeBool.GetVorgabewert("Artikel_LangTextMitpräferenziellerUrsprung")


            Me.Hauptlager = VorgabeInt.GetVorgabewert("Hauptlager", 1)

            ' Stored as text in HKLM_EvrovanData and converted to Date by UtilDate.StringToDate. A
            ' default date string is used when the key is missing.
            m_InventurDatum = UtilDate.StringToDate(reg_HKLM_EvrovanData_String.GetSetting("InventurDatum", "01.01.2000"))
            m_Datanorm_PfadClientServer = UtilString.NZ(VorgabeStr.GetVorgabewert("Datanorm_PfadClientServer"), ("C:\Quatero"))
            ' Doubled backslashes after the drive letter are collapsed, e.g. "C:\\Quatero" becomes
            ' "C:\Quatero". The Datanorm_Pfad setters do not save, so this correction holds only
            ' in memory and is redone on every load.
            If InStr(UtilString.NZ(m_Datanorm_PfadClientServer), ":\\") <> 0 Then
                Me.Datanorm_PfadClientServer = Replace(m_Datanorm_PfadClientServer, ":\\", ":\")
            End If

            ' Same correction as for the client-server path, with default C:\Quatero. It stays in
            ' memory only because this setter does not save.
            m_Datanorm_PfadServer = UtilString.NZ(VorgabeStr.GetVorgabewert("Datanorm_PfadServer"), "C:\Quatero")
            If InStr(UtilString.NZ(m_Datanorm_PfadServer), ":\\") <> 0 Then
                Me.Datanorm_PfadServer = Replace(m_Datanorm_PfadServer, ":\\", ":\")
            End If

            ' Builds the default image folder from the data path. For example, "D:\Daten" and
            ' "D:\Daten\" both become "D:\Daten\Bilder".
            Dbpath = UtilDienst.GetDatenDbPath()
            If UtilString.Right(Dbpath, 1) <> "\" Then
                Dbpath &= "\"
            End If
            Dbpath &= "Bilder"
            m_PfadFürBilder = UtilString.NZ(VorgabeStr.GetVorgabewert("Artikel_PfadFuerBilder"))

            ' When nothing is stored, the default folder is used and saved to the shared defaults,
            ' so the next load finds a stored value. The field is set directly, so the getter's
            ' directory creation does not run here.
            If UtilString.IsStringLeer(m_PfadFürBilder) Then
                m_PfadFürBilder = Dbpath
                VorgabenSchreiben("Artikel_PfadFuerBilder", Dbpath, "string")
            End If
            m_Artikel_Finder_Sortierung_DESC = reg_HKLM_EvrovanData_Bool.GetSetting("Artikel_Finder_Sortierung_DESC", False)
            ' NZ with 0 maps a missing or empty value to 0. The check below then stores 2 in the
            ' registry, but this session's field stays 0 until the Sortierung_ArtikelSuche getter
            ' replaces it.
            m_Artikel_Finder_Sortierung = UtilInt.NZ(reg_HKLM_EvrovanData_Int.GetSetting("Artikel_Finder_Sortierung", 0), 0)
            If m_Artikel_Finder_Sortierung = 0 Then
                reg_HKLM_EvrovanData_Int.SaveSetting("Artikel_Finder_Sortierung", 2)
            End If

            Me.m_Artikel_SuchenMitEkBerechnung = reg_HKLM_EvrovanData_Bool.GetSetting("Artikel_SuchenMitEkBerechnung", True)

            Me.m_Artikel_Eigene_HKZ = UtilString.NZ(VorgabeStr.GetVorgabewert("Artikel_Eigene_HKZ"), "0001")
            m_Artikel_Eigene_HKZ_Einbeziehen = VorgabeBool.GetVorgabewert("Artikel_Eigene_HKZ_Einbeziehen", True)


            ' Reads the same key the ArtikelSuchenBeiEingabe setter writes. The field is assigned
            ' directly, so nothing is saved during the load.
            Me.m_ArtikelSuchenBeiEingabe = reg_HKLM_EvrovanData_Bool.GetSetting("Artikel_Suche_DatenGleichAnzeigen", False)

            ' The fields are assigned directly, so these two dealer codes, defaulting to "0001",
            ' are not rewritten on load.
            m_SuchHändler = reg_HKLM_EvrovanData_String.GetSetting("SuchHaendler", "0001")
            m_SuchHändler_Finder = reg_HKLM_EvrovanData_String.GetSetting("SuchHaendler_Finder", "0001")

            Me.Data_LagerLöschen = VorgabeBool.GetVorgabewert("Data_MitLagerLöschen", False)
            Me.Data_LohnMinutenErsetzen = VorgabeBool.GetVorgabewert("Data_AllLohnErsetzen", True)
            Me.Data_KurztextÄndern = VorgabeBool.GetVorgabewert("Data_AuchKurzText", True)
            ' True unless the stored labour factor is exactly 0. With the default 1.0, the result
            ' is 1.0 = 0 being False, negated to True.
            Me.Data_FaktorLohnÄndern = Not VorgabeDouble.GetVorgabewert("Data_FaktorLohn", 1.0) = 0
            Me.Data_GesperrtePreiseNichtÄndern = VorgabeBool.GetVorgabewert("Data_GesperrteNichtÄndern", True) ' 20070829
            Me.Data_MatchcodeÄndern = VorgabeBool.GetVorgabewert("Data_AuchMatchcode", True)
            Me.Data_MitHistorie = VorgabeBool.GetVorgabewert("Data_MitHistorie", True)

            m_DatanormOrdnerPfad = UtilString.NZ(VorgabeStr.GetVorgabewert("OrdnerPfad"), "C:\Datanorm")
            ' Unlike the two Datanorm paths, this correction goes through a setter that saves. The
            ' collapsed path is written to HKLM_EvrovanData under OrdnerPfad.
            If InStr(UtilString.NZ(m_DatanormOrdnerPfad), ":\\") <> 0 Then
                Me.DatanormOrdnerPfad = Replace(m_DatanormOrdnerPfad, ":\\", ":\")
            End If

            Me.Artikel_Kupferpreis = VorgabeDouble.GetVorgabewert("Artikel_Kupferpreis", 0)
            Me.m_Artikel_MitKupferzuschlag = reg_HKLM_EvrovanData_Bool.GetSetting("Artikel_MitKupferzuschlag", False)

            Me.Hauswährung = VorgabeInt.GetVorgabewert("Hauswaehrung", 1)
            Me.ZuschlagsMultiAuchFuerListe = VorgabeBool.GetVorgabewert("Artikel_ZuschlagsMultiAuchFuerListe", False)

            Me.m_ArtikelSuchenMitBestellNr = reg_HKLM_EvrovanData_Bool.GetSetting("Artikel_SuchenMitBestellNr", True)
            Me.m_Artikel_SuchenNurEigeneMakros = reg_HKLM_EvrovanData_Bool.GetSetting("Artikel_SuchenNurEigeneMakros", True)
            ' The registry Integer is widened into the Long field. The public property narrows it
            ' back to Integer.
            Me.m_Artikel_MaxInSuchListe = reg_HKLM_EvrovanData_Int.GetSetting("Artikel_MaxInSuchListe", 100)
            Me.m_Artikel_SuchForm_AnzahlArtikel = reg_HKLM_EvrovanData_Int.GetSetting("Artikel_SuchForm_AnzahlArtikel", 100)
            Me.m_ArtikelSuchenUnscharfesSuchwort = reg_HKLM_EvrovanData_Bool.GetSetting("ArtikelSuchenUnscharfesSuchwort", True)
            Me.m_ArtikelSuchenFensterAuf = reg_HKLM_EvrovanData_Bool.GetSetting("ArtikelSuchenFensterAuf", False)
            Me.m_ArtikelSuchenMitArtikelNr = reg_HKLM_EvrovanData_Bool.GetSetting("Artikel_SuchenMitArtikelNr", False)
            Me.m_ArtikelSuchenTextSuche = reg_HKLM_EvrovanData_Bool.GetSetting("ArtikelSuchenTextSuche", False)
            Me.m_ArtikelSuchenMitMatchcode = reg_HKLM_EvrovanData_Bool.GetSetting("Artikel_SuchenMitMatchcode", False)
            Me.m_ArtikelSuchenMitKurz1 = reg_HKLM_EvrovanData_Bool.GetSetting("Artikel_SuchenMitKurz1", True)
            Me.m_ArtikelSuchenMitKurz2 = reg_HKLM_EvrovanData_Bool.GetSetting("Artikel_SuchenMitKurz2", True)
            Me.m_ArtikelSuchenMitKurz3 = reg_HKLM_EvrovanData_Bool.GetSetting("Artikel_SuchenMitKurz3", False)
            Me.m_ArtikelSuchenMitAlternativNr = reg_HKLM_EvrovanData_Bool.GetSetting("Artikel_SuchenMitAlternativNr", True)
            Me.m_ArtikelSuchenMitEuroNr = reg_HKLM_EvrovanData_Bool.GetSetting("Artikel_SuchenMitEuroNr", False)
            Me.m_NurAktuellerHändler = reg_HKLM_EvrovanData_Bool.GetSetting("NurAktuellerHändler", False)
            ' The standard dealer is loaded from the key AktuellerHaendler with default "0001" and
            ' has no setter here.
            Me.m_StandardHändler = reg_HKLM_EvrovanData_String.GetSetting("AktuellerHaendler", "0001")


            Me.Artikel_LagerEigenenHändlerBuchen = VorgabeBool.GetVorgabewert("Artikel_LagerEigenenHändlerBuchen")
            Me.Lager_DurchEKInArtikelStammEintragen = VorgabeBool.GetVorgabewert("Lager_DurchEKInArtikelStamm", False)
            Me.LagerBeiMinusMelden = VorgabeBool.GetVorgabewert("LagerBeiMinusMelden", False)

            Me.Lager_Buchungsprotokoll = VorgabeInt.GetVorgabewert("Buchungsprotokoll", 1)

            Me.InterexRegal = VorgabeBool.GetVorgabewert("InterexRegal")
            ' Port and server are read from the shared defaults, with NZ fallbacks when nothing is
            ' stored. Their properties do not save changes.
            Me.IntertexPort = UtilString.NZ(VorgabeStr.GetVorgabewert("InterexPort"), "80")
            Me.IntertexServer = UtilString.NZ(VorgabeStr.GetVorgabewert("InterexServer"), "192.168.0.0")
            Me.IntertexDebugOn = VorgabeBool.GetVorgabewert("InterexServerDebug", False)

            Me.Lager_WertErmittelnFürAnzeige = reg_HKLM_EvrovanData_Bool.GetSetting("Lager_WertErmittelnFürAnzeige", True)

        Catch ex As Exception
            ' Outside debug runs the exception is swallowed silently, and the object keeps
            ' whatever was loaded before the failure.
            If App.IsDebug Then
                MsgBox("VorgebenLesen:" & ex.ToString)
            End If
        End Try

    End Sub


#End Region

#Region "Constructor"

    ''' <summary>
    ''' The base class is initialised first, then two values are set before loading, so a failed
    ''' load still leaves NurVerkaufte False and Artikel_Aufruf at 3. VorgebenLesen then overwrites
    ''' Artikel_Aufruf from the per-user registry.
    ''' </summary>
    Public Sub New()

        Me.Artikel_NurVerkaufte = False
        Me.Artikel_Aufruf = 3 ' Initialisierung auf neue Nummer suchen

        VorgebenLesen()
    End Sub

#End Region

End Class
