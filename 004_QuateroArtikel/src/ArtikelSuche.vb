' Holds the article search settings, starts the stored procedure GetArtikel_SuchenRs with them,
' and maintains the ArtikelUGS rows that the search writes for this instance's m_ProgId. The
' constructor loads defaults from globalVorgaben, and callers then change single settings through
' properties. Before every run, SuchParameterbesetzen turns SuchBegriff into keys, index flags,
' sort text and limits, so SuchBegriff, SuchIndex, m_HKZ and m_MaxAnzahlArtikel may be rewritten.
' GetArtikel_SuchenRs runs once and returns a table. Artikel_UGSTabelleFüllen writes into
' ArtikelUGS, either in one call or in batches of 100 through an asynchronous command polled on
' the UI thread, with an optional grid callback after each batch.
Option Compare Text
Imports System.Data.SqlClient
Imports Quatero.Basis.IxmeTo
Imports Quatero.Controls
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Partial Public Class ArtikelSuche

    ''' <summary>
    ''' Created anew for each batch in AsyncSucheStarten and closed and cleared once the batch ends.
    ''' </summary>
    Private m_objAsyncQrySuche As evrovanAsyncCommand 'Object für das Async-Command zur Artikelsuche
    ''' <summary>
    ''' Set True before a batch starts and cleared by ArtikelSuchenFertig when the query ends;
    ''' AsyncSucheStarten waits on it.
    ''' </summary>
    Private m_blnArtikelSucheLäuft As Boolean

    Private m_HKZ_Eigen As String

    Private m_InEigenerHKZSuchen As Boolean

    Private m_ArtikelStufe As Short
    Private m_PositionsNummer As Short
    Private m_MakroSetMerker As String

    Private m_ArtikelID As Integer 'Zur Rückgabe der gefunden ArtikelNummer bes einer Backwardbléätterfunktion

    Enum SuchIndexe
        cnstBestellNrSuche = 1
        cnstArtikelNrSuche = 2
        cnstMatchcodeSuche = 4
        cnstText1Suche = 8
        cnstText2Suche = 16
        cnstText3Suche = 32
        cnstAlternativeArtikelNr = 64
        cnstEuroArtikelNr = 128
        cnstID = 256
    End Enum
    ''' <summary>
    ''' SuchParameterbesetzen overwrites this for prefixed, star and type-ahead searches, and the
    ''' change stays for later searches on the same instance.
    ''' </summary>
    Public m_ArtikelSuchIndizes As SuchIndexe 'Nach welchen Einträgen soll gesucht werden cnstBestellNrSuche = 1 , cnstArtikelNrSuche = 2, cnstMatchcodeSuche = 4, cnstText1Suche = 8, cnstText2Suche = 16, cnstText3Suche = 32
    ''' <summary>
    ''' Artikel_UGSTabelleFüllen sets it True and GetArtikel_SuchenRs sets it False, so the value
    ''' sent depends on which entry point ran last.
    ''' </summary>
    Private m_ArtikelUGS_Schreiben As Boolean 'Gibt an ob in ArtikelUGS-Tabelle zu schreiben ist, 
    'da sonst eine ODBC-Verbindung zum Jet-Daten_Handling versucht wird

    Public Enum AnzeigeArtArtikel
        Aktive = 0
        AuchGelöschte = 1
        Gelöschte = 2
    End Enum

    ''' <summary>
    ''' The member names are sent as sort text and also used as grid column names, e.g. ListenVK
    ''' with descending order is sent as "ListenVK DESC".
    ''' </summary>
    Public Enum SucheSortieren 'Sortierung der Suchergebnisse
        HKZ = 1
        BestellNr = 2
        ArtikelNummer = 3
        Matchcode = 4
        EuroArtikelnr = 5
        AlternativeArtikelNr = 6
        HerstellerNr = 7
        Kurztext = 8
        Brutto = 9
        Netto = 10
        Werks = 11
        Ek = 12
        ListenVK = 13
        PreisArt = 14
    End Enum

    ''' <summary>
    ''' Init starts it from globalVorgaben; SortierungSuche replaces an empty value with BestellNr.
    ''' </summary>
    Private m_SucheSortieren As SucheSortieren 'Nach welchem Eintrag soll sortiert werden
    Private m_SucheSortieren_Absteigend As Boolean 'Sortierfolge 0 = aufsteigend 1 = absteigend
    Private m_MitEkBerechnung As Boolean

    'Das folgende Enum wird zur Festlegung der Datenquelle verwendet, mit welcher Daten geöffnet werden sollen
    'Es wird in ArtikelListeGrid gebraucht
    Enum DatenSourceBeimLesen
        Artikel
        Artikel_Gefunden
        Artikel_UGS
    End Enum


    'Deklaration der Delegates
    Public Delegate Sub ArtikelSucheCallBack(ByVal ArtikelDaten As ArtikelSuche)
    ''' <summary>
    ''' Artikel_UGSTabelleFüllen calls this with True after each batch; SuchGridsAktualisieren of
    ''' the search window has this signature.
    ''' </summary>
    Public Delegate Sub ArtikelSuchFensterGridsCallBack(ByVal OhneFormatierung As Boolean)

    Private m_ArtikelDaten As ArtikelSucheCallBack

    Dim bsArtikel As BindingSource = New System.Windows.Forms.BindingSource 'BindingSource API = Anbindung der Daten für DataGrid und Controu


    Private m_AnzeigeArt As Integer        ' Anzeige des Artikels Aktive, Aktive und Gelöschte, Nur Gelöschte  
    Private m_LöschenDatum As Date

    ''' <summary>
    ''' Every instance starts from the current globalVorgaben through Init.
    ''' </summary>
    Public Sub New()
        Init()
    End Sub

    ''' <summary>
    ''' Resets all filters and keys and loads defaults; note that settings read before the
    ''' maximum-count check keep their values even if the user changes settings in the dialog opened
    ''' there.
    ''' </summary>
    Private Sub Init()
        ArtikelSuchenStoppen = False
        DatenAufEinmalBereitstellen = False
        LangTextLesen = False
        DatenSourceFürOpenFestlegen = DatenSourceBeimLesen.Artikel

        MakroMengenMulti = 1
        m_SuchErgebnisFiltern = False
        FreieSuchAbfrage = ""

        m_GefundeneZumUebernehmenMarkieren = False
        m_Filter_HKZ = ""
        m_Filter_BestellNr = ""
        m_Filter_ArtikelNr = ""
        m_Filter_BisPreis = 0
        m_Filter_VonPreis = 0
        m_Filter_Rabattgruppe = ""
        m_Filter_Warengruppe = ""
        m_Filter_Matchcode = ""
        m_Filter_Kurztext = ""
        m_Filter_Bestand = False
        m_Filter_Verkauft = False

        m_WhereBedingung = ""
        Suchen1 = ""
        Suchen2 = ""
        Suchen3 = ""
        Suchen4 = ""
        Suchen5 = ""
        UnscharfeSuche = True
        SternchenSuche = False
        m_ArtikelUGS_Schreiben = False 'Standart keine Schreiben
        m_NurLagerArtikel = False
        m_LagerNummer = 0
        m_AbAktuelledieNaechsten100 = False
        m_AlleHändler = False
        m_MakroNummer = ""
        m_NeuerSuchVorgang = True
        m_ZurückBlättern = False

        ' The ProgId scopes every ArtikelUGS row written, counted or deleted by this instance.
        m_ProgId = SharedFunktionen.GetProgId()

        m_SucheSortieren = globalVorgaben.Sortierung_ArtikelSuche
        m_SucheSortieren_Absteigend = globalVorgaben.Sortierung_ArtikelSuche_Absteigend
        m_MitEkBerechnung = globalVorgaben.Artikel_SuchenMitEkBerechnung
        m_AnzeigeArt = 0
        m_LöschenDatum = UtilDate.StringToDate("01.01.1980 00:00:00")
        m_HKZ_Eigen = globalVorgaben.Artikel_Eigene_HKZ
        m_InEigenerHKZSuchen = globalVorgaben.Artikel_Eigene_HKZ_Einbeziehen

        m_ArtikelSuchenBeiEingabe = globalVorgaben.ArtikelSuchenBeiEingabe 'Suchen bei Eingabe im Artikel Jede Eingabe sucht die Artikel
        m_MaxAnzahlArtikel = globalVorgaben.Artikel_MaxInSuchListe
        ' Only values above 300 warn, e.g. 500 warns and 300 does not; answering No opens the
        ' settings and rereads globalVorgaben, and the lines below then use the reread values.
        If m_MaxAnzahlArtikel > 300 Then
            If EvrovanMsgBox.Show("Einstellung für maximale Anzahl der gefundenen Artikel wurde auf " & Str(m_MaxAnzahlArtikel) & " eingestellt. Dies kann zu Wartezeiten bei der Suche führen", EvrovanMsgBoxStyle.ButtonYesNo + EvrovanMsgBoxStyle.PictureExclamation, "suchen", "Vorgabewerte ändern", "Artikel_Finder", "MaxAnzahlHoch", "Anzahl Suchartikel hoch") = EvrovanMsgBoxResult.EvrovanNo Then
                VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Artikel, "Finden", False, Nothing, Nothing)
                globalVorgabenNachlesen()
            End If
        End If
        ' This default can later be switched on by SuchParameterbesetzen and is reset by
        ' Artikel_UGSTabelleFüllen.
        SuchNurLike = globalVorgaben.ArtikelSuchenUnscharfesSuchwort
        ' Each enabled field adds its flag once to SuchIndex, which starts at 0 for a new
        ' instance, so the sum equals the combined flags.
        If globalVorgaben.ArtikelSuchenMitBestellNr Then
            SuchIndex += SuchIndexe.cnstBestellNrSuche
        End If
        If globalVorgaben.ArtikelSuchenMitArtikelNr Then
            SuchIndex += SuchIndexe.cnstArtikelNrSuche
        End If
        If globalVorgaben.ArtikelSuchenMitMatchcode Then
            SuchIndex += SuchIndexe.cnstMatchcodeSuche
        End If
        If globalVorgaben.ArtikelSuchenMitKurz1 Then
            SuchIndex += SuchIndexe.cnstText1Suche
        End If
        If globalVorgaben.ArtikelSuchenMitKurz2 Then
            SuchIndex += SuchIndexe.cnstText2Suche
        End If
        If globalVorgaben.ArtikelSuchenMitKurz3 Then
            SuchIndex += SuchIndexe.cnstText3Suche
        End If
        If globalVorgaben.ArtikelSuchenMitAlternativNr Then
            SuchIndex += SuchIndexe.cnstAlternativeArtikelNr
        End If
        If globalVorgaben.ArtikelSuchenMitEuroNr Then
            SuchIndex += SuchIndexe.cnstEuroArtikelNr
        End If

    End Sub

#Region "Verfügbare Events"

#Region "Aliase"
    Private Property Suchen1 As String
    Private Property Suchen2 As String
    Private Property Suchen3 As String
    Private Property Suchen4 As String
    Private Property Suchen5 As String
    Private Property SuchNurLike As Boolean
    Private Property SternchenSuche As Boolean
    ''' <summary>
    ''' Name of the sort member, plus " DESC" for descending order.
    ''' </summary>
    Private Property SortierungAusgabe As String
#End Region

    Private m_LagerNummer As Integer
    Private m_SuchBegriff As String
    Private m_AlleHändler As Boolean
    Private m_NeuerSuchVorgang As Boolean
    Private m_ProgId As String ' Programm, welches die Anzeige anfordert, das Programm muss aus dem SQL-Pfad ermittelt werden
    Private m_ZurückBlättern As Boolean

    Public Property DatenSourceFürOpenFestlegen As DatenSourceBeimLesen

    Public Property SuchIndex() As SuchIndexe
        Get
            Return m_ArtikelSuchIndizes
        End Get
        Set(ByVal value As SuchIndexe)
            m_ArtikelSuchIndizes = value
        End Set
    End Property
    Private _UnscharfeSuche As Boolean
    Public Property UnscharfeSuche() As Boolean
        Get
            Return _UnscharfeSuche
        End Get
        Set(ByVal value As Boolean)
            _UnscharfeSuche = value
        End Set
    End Property
    Private _EkPreiseAnzeigen As Boolean
    Public Property EkPreiseAnzeigen() As Boolean
        Get
            Return _EkPreiseAnzeigen
        End Get
        Set(ByVal value As Boolean)
            _EkPreiseAnzeigen = value
        End Set
    End Property
    Private _LangTextLesen As Boolean
    Public Property LangTextLesen() As Boolean
        Get
            Return _LangTextLesen
        End Get
        Set(ByVal value As Boolean)
            _LangTextLesen = value
        End Set
    End Property
    ''' <summary>
    ''' A value that UtilInt.NumLeer reports as empty, such as 0, is replaced by BestellNr.
    ''' </summary>
    Public Property SortierungSuche() As SucheSortieren
        Get
            Return m_SucheSortieren
        End Get
        Set(ByVal Value As SucheSortieren)
            m_SucheSortieren = Value
            If UtilInt.NumLeer(m_SucheSortieren) Then
                m_SucheSortieren = SucheSortieren.BestellNr
            End If
        End Set
    End Property
    Public Property EinkaufBerechnen() As Boolean
        Get
            Return m_MitEkBerechnung
        End Get
        Set(ByVal Value As Boolean)
            m_MitEkBerechnung = Value
        End Set
    End Property


    Public Property SucheSortieren_Absteigend() As Boolean
        Get
            Return m_SucheSortieren_Absteigend
        End Get
        Set(ByVal Value As Boolean)
            m_SucheSortieren_Absteigend = Value
        End Set
    End Property

    Public Property AnzeigeArt() As Integer
        Get
            Return m_AnzeigeArt
        End Get
        Set(ByVal Value As Integer)
            m_AnzeigeArt = Value
        End Set
    End Property

    Public Property LöschenDatum() As Date
        Get
            Return m_LöschenDatum
        End Get
        Set(ByVal Value As Date)
            m_LöschenDatum = Value
        End Set
    End Property


    Public WriteOnly Property ZurückBlättern As Boolean
        Set(ByVal Value As Boolean)
            m_ZurückBlättern = Value
        End Set
    End Property

  
    Public WriteOnly Property ArtikelUGS_Schreiben As Boolean
        Set(ByVal Value As Boolean)
            m_ArtikelUGS_Schreiben = Value
        End Set
    End Property
    Public WriteOnly Property NeuerSuchVorgang As Boolean
        Set(ByVal Value As Boolean)
            m_NeuerSuchVorgang = Value
        End Set
    End Property

    Public WriteOnly Property AlleHändler As Boolean
        Set(ByVal Value As Boolean)
            m_AlleHändler = Value
        End Set
    End Property

    Public WriteOnly Property LagerNummer As Long
        Set(ByVal Value As Long)
            m_LagerNummer = Value
        End Set
    End Property

    Private m_NurLagerArtikel As Boolean
    Public WriteOnly Property NurLagerArtikel As Boolean
        Set(ByVal Value As Boolean)
            m_NurLagerArtikel = Value
        End Set
    End Property

    Private m_ArtikelSuchenBeiEingabe As Boolean 'Suchfunktion wird bei jeder Eingabe im Textfeld neu abgefragt
    Public WriteOnly Property ArtikelSuchenBeiEingabe As Boolean
        Set(ByVal Value As Boolean)
            m_ArtikelSuchenBeiEingabe = Value
        End Set
    End Property

    Private m_AbAktuelledieNaechsten100 As Boolean 'Wenn MaxAnzahlArtikel > 100 Wird nur die Liste von ArtikelUGS (letzten 100) angezeigt
    Public WriteOnly Property AbAktuelledieNaechsten100 As Boolean
        Set(ByVal Value As Boolean)
            m_AbAktuelledieNaechsten100 = Value
        End Set
    End Property

    Public Property SuchBegriff() As String
        'Suchbegriff im Suchfeld
        Get
            Return m_SuchBegriff
        End Get
        Set(ByVal Value As String)
            m_SuchBegriff = Value
        End Set
    End Property

    Public Property ArtikelID() As Integer
        Get
            Return m_ArtikelID
        End Get
        Set(ByVal Value As Integer)
            m_ArtikelID = Value
        End Set
    End Property

    ''' <summary>
    ''' The Boolean field is exposed as String, so values convert as "True" or "False"; a string
    ''' that is not a Boolean fails on assignment.
    ''' </summary>
    Public Property InEigenerHKZSuchen() As String
        Get
            Return m_InEigenerHKZSuchen
        End Get
        Set(ByVal Value As String)
            m_InEigenerHKZSuchen = Value
        End Set
    End Property

    Public Property HKZ_Eigen() As String
        Get
            Return m_HKZ_Eigen
        End Get
        Set(ByVal Value As String)
            m_HKZ_Eigen = Value
        End Set
    End Property


    Private m_HKZ As String
    ''' <summary>
    ''' SuchParameterbesetzen replaces an empty HKZ with "ALL" and stores it here, so later reads
    ''' return "ALL".
    ''' </summary>
    Public Property HKZ() As String
        Get
            Return m_HKZ
        End Get
        Set(ByVal Value As String)
            m_HKZ = Value
        End Set
    End Property

    Private m_BestellNr As String
    Public Property Bestellnr() As String
        Get
            Return m_BestellNr
        End Get
        Set(ByVal Value As String)
            m_BestellNr = Value
        End Set
    End Property

    Private m_MaxAnzahlArtikel As Integer
    Private m_MakroNummer As String
    Public Property MakroNummer() As String
        'Das Makro in EingabeModus in welchem gesucht werden soll
        Get
            Return m_MakroNummer
        End Get
        Set(ByVal Value As String)
            m_MakroNummer = Value
        End Set
    End Property

    ''' <summary>
    ''' Exposed as Long but stored as Integer, so a value beyond the Integer range fails on
    ''' assignment; SuchParameterbesetzen may overwrite it with 30 or -1.
    ''' </summary>
    Public Property MaxAnzahlArtikel() As Long
        Get
            Return m_MaxAnzahlArtikel
        End Get
        Set(ByVal Value As Long)
            m_MaxAnzahlArtikel = Value
        End Set
    End Property

    Private m_FreieSuchAbfrage As String
    Public Property FreieSuchAbfrage() As String
        Get
            Return m_FreieSuchAbfrage
        End Get
        Set(ByVal Value As String)
            m_FreieSuchAbfrage = Value
        End Set
    End Property

    Private m_SuchErgebnisFiltern As Boolean
    ''' <summary>
    ''' Stored as Boolean but exposed as String, the same conversion as InEigenerHKZSuchen.
    ''' </summary>
    Public Property SuchErgebnisFiltern() As String
        Get
            Return m_SuchErgebnisFiltern
        End Get
        Set(ByVal Value As String)
            m_SuchErgebnisFiltern = Value
        End Set
    End Property

    Private m_Filter_HKZ As String
    Public Property Filter_HKZ() As String
        Get
            Return m_Filter_HKZ
        End Get
        Set(ByVal Value As String)
            m_Filter_HKZ = Value
        End Set
    End Property

    Private m_Filter_BestellNr As String
    Public Property Filter_BestellNr() As String
        Get
            Return m_Filter_BestellNr
        End Get
        Set(ByVal Value As String)
            m_Filter_BestellNr = Value
        End Set
    End Property

    Private m_Filter_ArtikelNr As String
    Public Property Filter_ArtikelNr() As String
        Get
            Return m_Filter_ArtikelNr
        End Get
        Set(ByVal Value As String)
            m_Filter_ArtikelNr = Value
        End Set
    End Property

    Private m_Filter_Kurztext As String
    Public Property Filter_Kurztext() As String
        Get
            Return m_Filter_Kurztext
        End Get
        Set(ByVal Value As String)
            m_Filter_Kurztext = Value
        End Set
    End Property

    Private m_Filter_Matchcode As String
    Public Property Filter_Matchcode() As String
        Get
            Return m_Filter_Matchcode
        End Get
        Set(ByVal Value As String)
            m_Filter_Matchcode = Value
        End Set
    End Property

    Private m_Filter_Warengruppe As String
    Public Property Filter_Warengruppe() As String
        Get
            Return m_Filter_Warengruppe
        End Get
        Set(ByVal Value As String)
            m_Filter_Warengruppe = Value
        End Set
    End Property

    Private m_Filter_Rabattgruppe As String
    Public Property Filter_Rabattgruppe() As String
        Get
            Return m_Filter_Rabattgruppe
        End Get
        Set(ByVal Value As String)
            m_Filter_Rabattgruppe = Value
        End Set
    End Property

    Private m_Filter_VonPreis As Double
    Public Property Filter_VonPreis() As Double
        Get
            Return m_Filter_VonPreis
        End Get
        Set(ByVal Value As Double)
            m_Filter_VonPreis = Value
        End Set
    End Property

    Private m_Filter_BisPreis As Double
    Public Property Filter_BisPreis() As Double
        Get
            Return m_Filter_BisPreis
        End Get
        Set(ByVal Value As Double)
            m_Filter_BisPreis = Value
        End Set
    End Property


    Private m_Filter_Verkauft As Boolean
    Public Property Filter_Verkauft() As Boolean
        Get
            Return m_Filter_Verkauft
        End Get
        Set(ByVal Value As Boolean)
            m_Filter_Verkauft = Value
        End Set
    End Property

    Private m_Filter_Bestand As Boolean
    Public Property Filter_Bestand() As Boolean
        Get
            Return m_Filter_Bestand
        End Get
        Set(ByVal Value As Boolean)
            m_Filter_Bestand = Value
        End Set
    End Property

    Private m_Filter_VonEk As Double
    Public Property Filter_VonEk() As Double
        Get
            Return m_Filter_VonEk
        End Get
        Set(ByVal Value As Double)
            m_Filter_VonEk = Value
        End Set
    End Property

    Private m_Filter_BisEk As Double
    Public Property Filter_BisEk() As Double
        Get
            Return m_Filter_BisEk
        End Get
        Set(ByVal Value As Double)
            m_Filter_BisEk = Value
        End Set
    End Property

    Private m_WhereBedingung As String
    Public Property WhereBedingung() As String
        Get
            Return m_WhereBedingung
        End Get
        Set(ByVal Value As String)
            ' Stored through UtilString.NZ before being sent as @IN_WhereBedingung.
            m_WhereBedingung = UtilString.NZ(Value)
        End Set
    End Property

    Public Property MakroMengenMulti As Integer
    ''' <summary>
    ''' When True, Artikel_UGSTabelleFüllen skips batching and runs one synchronous call.
    ''' </summary>
    Public Property DatenAufEinmalBereitstellen As Boolean
    ''' <summary>
    ''' Checked before each batch only, so a running batch always completes.
    ''' </summary>
    Public Property ArtikelSuchenStoppen As Boolean

    Private m_GefundeneZumUebernehmenMarkieren As Boolean
    ''' <summary>
    ''' Stays set for later searches on this instance; only Init resets it.
    ''' </summary>
    Public WriteOnly Property GefundeneZumUebernehmenMarkieren As Boolean
        Set(ByVal Value As Boolean)
            m_GefundeneZumUebernehmenMarkieren = Value
        End Set
    End Property

    Private m_AufrufVonModul As Integer
    Public WriteOnly Property AufrufVonModul As Integer
        Set(ByVal Value As Integer)
            m_AufrufVonModul = Value
        End Set
    End Property

    ''' <summary>
    ''' When True, Artikel_UGSTabelleFüllen recalculates the sales statistics before searching.
    ''' </summary>
    Public Property MitVKZahlen As Boolean

    Private m_VonVkDatum As Date
    ''' <summary>
    ''' Same fallback as in the window class: 365 days before Now when UtilDate.NZ replaces the
    ''' stored date.
    ''' </summary>
    Public Property VonVkDatum() As Date
        Get
            Return UtilDate.NZ(m_VonVkDatum, DateAdd(DateInterval.Day, -365, Now))
        End Get
        Set(ByVal Value As Date)
            m_VonVkDatum = Value
        End Set
    End Property

    Private m_BisVkDatum As Date
    Public Property BisVkDatum() As Date
        Get
            Return UtilDate.NZ(m_BisVkDatum, Now)
        End Get
        Set(ByVal Value As Date)
            m_BisVkDatum = Value
        End Set
    End Property

#End Region

#Region "Private Konstanten und Variablen"


    Private Const FaktorEuro As Double = 1.95583
    ''' <summary>
    ''' The key buffer is declared with upper bound 5, and indexes 1 to 5 are read back into Suchen1
    ''' to Suchen5.
    ''' </summary>
    Private Const MaxSuchwörter As Integer = 5

#End Region

#Region "Grids besetzen GridFormatieren Warenkorb"


    ''' <summary>
    ''' Returns the Händler found in the current result, with the source table sent by enum name, as
    ''' for the Warengruppen procedure.
    ''' </summary>
    Public Function GetHändlerSourceAusSuche(ByVal DatenSource As EvrovanHändlerGridView.SourceFestlegen) As DataTable
        Dim cmd As New SqlCommand
        cmd.Connection = DatenHandling_Tools.SqlConnector.GetSqlCon
        cmd.CommandTimeout = 300
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "Artikel_GetHändlerInSuchErgebnis"
        cmd.Parameters.AddWithValue("@IN_Tabelle", [Enum].GetName(GetType(EvrovanHändlerGridView.SourceFestlegen), DatenSource))
        cmd.Parameters.AddWithValue("@IN_ProgId", m_ProgId)
        Return DatenHandling_Tools.SqlConnector.GetData(cmd)
    End Function

    ''' <summary>
    ''' Without counts it lists all Händler; with counts it groups articles per Händler, and the
    ''' filter on Artikel.Gelöscht in the WHERE clause drops Händler that have no deleted articles
    ''' from the deleted-only list.
    ''' </summary>
    Public Function GetHändlerSource(Optional ByVal MitAnzahl As Boolean = False, Optional ByVal NurGelöschteErmitteln As Boolean = False) As DataTable
        Dim cmd As New SqlCommand
        Dim dt As Data.DataTable
        cmd.Connection = DatenHandling_Tools.SqlConnector.GetSqlCon
        cmd.CommandTimeout = 90
        If Not MitAnzahl Then
            cmd.CommandText = "SELECT Händler.Nummer as HKZ, Name,KundenNummer, Sortierung FROM Händler ORDER BY Sortierung"
        Else
            If NurGelöschteErmitteln Then
                cmd.CommandText = "SELECT Händler.Nummer as HKZ, max([Name]) as [Name], Max(KundenNummer) AS Kundennummer, COUNT(Artikel.Nummer) as Anzahl, Max(Sortierung) As Sortierung " & _
                                   "From Händler LEFT JOIN Artikel on (Händler.Nummer=Artikel.HKZ) WHERE Artikel.Gelöscht<>0 " & _
                                   "Group BY Händler.Nummer,Händler.Sortierung ORDER BY Händler.Sortierung"
            Else
                ' COUNT over the LEFT JOIN gives 0 for a Händler without articles, so every
                ' Händler appears.
                cmd.CommandText = "SELECT Händler.Nummer as HKZ, max([Name]) as [Name], Max(KundenNummer) AS Kundennummer, COUNT(Artikel.Nummer) as Anzahl, Max(Sortierung) As Sortierung " & _
                                  "From Händler LEFT JOIN Artikel on (Händler.Nummer=Artikel.HKZ) " & _
                                  "Group BY Händler.Nummer,Händler.Sortierung ORDER BY Händler.Sortierung"
            End If
        End If
        dt = DatenHandling_Tools.SqlConnector.GetData(cmd)
        If dt Is Nothing Then Return Nothing
        Return dt
    End Function

    ''' <summary>
    ''' Runs the price stored procedure over this ProgId's ArtikelUGS rows with rounding on and a
    ''' fixed currency factor of 1; copper settings come from globalVorgaben.
    ''' </summary>
    Public Sub ArtikelUGS_PreiseBerechnen()
        'Preise werden in der Stored Procedure berechnet
        Dim cmd As New System.Data.SqlClient.SqlCommand
        cmd.Connection = DatenHandling_Tools.SqlConnector.GetSqlCon

        cmd.CommandType = System.Data.CommandType.StoredProcedure
        cmd.CommandText = "GetArtikel_SuchenRs_PreisBerechnung"

        cmd.Parameters.AddWithValue("@IN_ProgID", m_ProgId)

        cmd.Parameters.AddWithValue("@IN_ArtikelUGS_Schreiben", 1)
        cmd.Parameters.AddWithValue("@IN_AufrufVonModul", m_AufrufVonModul) 'Wenn nicht 0 dann Entscheidung Einkauf Pro-Evrovan-Artikel oder Langtext
        cmd.Parameters.AddWithValue("@IN_PreiseRunden", 1)
        cmd.Parameters.AddWithValue("@IN_MitRundungsTabelle", 0)
        cmd.Parameters.AddWithValue("@IN_MitKupferZuschlag", UtilBool.NZ(globalVorgaben.Artikel_MitKupferzuschlag, 0))
        cmd.Parameters.AddWithValue("@IN_Preisgruppe", "")
        cmd.Parameters.AddWithValue("@IN_PreisPerBeruecksichtigen", 0)
        cmd.Parameters.AddWithValue("@IN_EkMitDreiNachkomma", 0)
        cmd.Parameters.AddWithValue("@IN_Kupferpreis", UtilDouble.NZ(globalVorgaben.Artikel_Kupferpreis, 0))
        cmd.Parameters.AddWithValue("@IN_Hauswährung", UtilInt.NZ(globalVorgaben.Hauswährung, 1))
        cmd.Parameters.AddWithValue("@IN_Projektwährung", UtilInt.NZ(globalVorgaben.Hauswährung, 1))
        cmd.Parameters.AddWithValue("@IN_ZuschlagsMultiAuchFuerListe", UtilBool.NZ(globalVorgaben.ZuschlagsMultiAuchFuerListe, 0))
        cmd.Parameters.AddWithValue("@IN_WährungsFaktor", 1)

        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Lets the stored procedure write long texts into this ProgId's ArtikelUGS rows.
    ''' </summary>
    Public Sub ArtikelUGS_LangtexteLesen()
        Dim cmd As New System.Data.SqlClient.SqlCommand
        cmd.Connection = DatenHandling_Tools.SqlConnector.GetSqlCon

        cmd.CommandType = System.Data.CommandType.StoredProcedure
        cmd.CommandText = "Artikel_LangTextInUgsSchreiben"
        cmd.Parameters.AddWithValue("@ProgID", m_ProgId)
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' With KomplettLöschen every row of this ProgId goes; otherwise only rows whose Uebernehmen is
    ''' exactly 1 stay.
    ''' </summary>
    Public Sub ArtikelUGSLöschen(Optional ByVal KomplettLöschen As Boolean = False)
        If KomplettLöschen Then
            DatenHandling_Tools.SqlConnector.RunSql("DELETE FROM ArtikelUGS WHERE ProgID='" & m_ProgId & "'")
        Else
            DatenHandling_Tools.SqlConnector.RunSql("DELETE FROM ArtikelUGS WHERE Uebernehmen<>1 AND ProgID='" & m_ProgId & "'")
        End If
    End Sub

    ''' <summary>
    ''' Unmarks one row, which moves it from the takeover list back to the result list.
    ''' </summary>
    Public Sub ArtikelUGSSelektionLöschen(ByVal ID As Integer)
        DatenHandling_Tools.SqlConnector.RunSql("Update ArtikelUGS SET Uebernehmen=0 WHERE ProgID='" & m_ProgId & "' AND ID=" & ID)
    End Sub

    ''' <summary>
    ''' Unmarks every row of this ProgId.
    ''' </summary>
    Public Sub ArtikelUGSSelektionLöschen()
        DatenHandling_Tools.SqlConnector.RunSql("Update ArtikelUGS SET Uebernehmen=0 WHERE ProgID='" & m_ProgId & "'")
    End Sub

    ''' <summary>
    ''' Registered as the finish callback of the async command; clearing the flag ends the wait loop
    ''' in AsyncSucheStarten.
    ''' </summary>
    Private Sub ArtikelSuchenFertig()
        m_blnArtikelSucheLäuft = False
    End Sub

    ''' <summary>
    ''' True when the text holds a double quote, % or apostrophe, e.g. "Kabel%" or "O['']Neil" after
    ''' replacement.
    ''' </summary>
    Private Function SuchWortSucheAusschalten(ByVal SuchString As String) As Boolean
        If (InStr(SuchString, """", CompareMethod.Text) > 0) Or (InStr(SuchString, "%", CompareMethod.Text) > 0) Then
            ' Wenn Anführungsstriche oder % zur Maskierung in dem Suchstring sind, dann ist es eine Pro-Evrovan-Suchanforderung
            Return True
        End If
        If InStr(SuchString, "'", CompareMethod.Text) > 0 Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Each apostrophe becomes ['']; e.g. O'Neil becomes O['']Neil.
    ''' </summary>
    Private Function SuchbegriffSonderZeichenErsetzen(ByVal SuchString As String) As String
        SuchString = Replace(SuchString, "'", "['']")
        Return SuchString
    End Function

    ''' <summary>
    ''' Rewrites SuchBegriff and fills the key, index, sort and limit settings; it runs before every
    ''' parameter set, so repeated calls on an already rewritten SuchBegriff act on the rewritten
    ''' text.
    ''' </summary>
    Private Sub SuchParameterbesetzen()
        Dim SuchBuffer(MaxSuchwörter) As String
        SternchenSuche = False
        Dim intPosBuffer As Integer
        Try
            SuchBegriff = SuchbegriffSonderZeichenErsetzen(SuchBegriff)
            ' Starting at position 2, a leading "=" does not count; any other "=" takes this
            ' branch, and a first three characters that match no case leave SuchIndex unchanged
            ' but are still cut off.
            If UtilString.NZ(InStr(2, UtilString.NZ(SuchBegriff), "=", CompareMethod.Text), 0) <> 0 Then
                'Es ist keine freie Suche angegeben
                Select Case UtilString.Left(SuchBegriff, 3)
                    Case "BN="
                        SuchIndex = SuchIndexe.cnstBestellNrSuche
                    Case "AN="
                        SuchIndex = SuchIndexe.cnstArtikelNrSuche
                    Case "MA="
                        SuchIndex = SuchIndexe.cnstMatchcodeSuche
                    Case "K1="
                        SuchIndex = SuchIndexe.cnstText1Suche
                    Case "K2="
                        SuchIndex = SuchIndexe.cnstText2Suche
                    Case "K3="
                        SuchIndex = SuchIndexe.cnstText3Suche
                    Case "AL="
                        SuchIndex = SuchIndexe.cnstAlternativeArtikelNr
                    Case "EA="
                        SuchIndex = SuchIndexe.cnstEuroArtikelNr
                End Select
                ' Keeps at most 30 characters from position 4, e.g. "BN=4711" gives "4711".
                SuchBegriff = Mid(SuchBegriff, 4, 30)
                Suchen1 = SuchBegriff
            Else
                'Es ist freie Suche, zuerst Eingabe auf reine Bestellnummer überprüfen: ( X* )
                If UtilString.NZ(InStr(1, UtilString.NZ(SuchBegriff), "*", CompareMethod.Text), 0) <> 0 Then
                    'Es ist eine Suche (Text*) in der Bestellnummer
                    SuchIndex = SuchIndexe.cnstBestellNrSuche
                    ' A star search always uses BestellNr, plus Text1 and Text2 when enabled in
                    ' settings.
                    If globalVorgaben.ArtikelSuchenMitKurz1 Then
                        SuchIndex += SuchIndexe.cnstText1Suche
                    End If
                    If globalVorgaben.ArtikelSuchenMitKurz2 Then
                        SuchIndex += SuchIndexe.cnstText2Suche
                    End If
                    SternchenSuche = True
                    ' A leading star is dropped; otherwise 30 - (30 - p + 1) equals p - 1, so only
                    ' the text before the first star stays, e.g. "NYM*" has p = 4 and gives "NYM".
                    intPosBuffer = InStr(1, UtilString.NZ(SuchBegriff), "*", CompareMethod.Text)
                    If intPosBuffer = 1 Then
                        SuchBegriff = Mid(SuchBegriff, 2, 30)
                    Else
                        intPosBuffer = 30 - (30 - intPosBuffer + 1)
                        SuchBegriff = Mid(SuchBegriff, 1, intPosBuffer)
                    End If
                    Suchen1 = SuchBegriff
                Else
                    'Reine Freisuche oder die Suche des Pro-Evrovan-Users nach Prozenten(%) oder Anführungsstrichen("),
                    'also eine freie Suche wo die einzelnen Suchbegriffe mit Leerzeichen getrennt sind 
                    'Suchbegriffe gehen bis intMaxSuchwörter
                    If Not UtilString.IsStringLeer(SuchBegriff) Then
                        ' Splits the text into up to five words in indexes 1 to 5; an empty
                        ' SuchBegriff leaves all keys empty.
                        SharedFunktionen.SucheZerpflücken(SuchBegriff, SuchBuffer, MaxSuchwörter)
                    End If
                    Suchen1 = UtilString.NZ(SuchBuffer(1), "")
                    Suchen2 = UtilString.NZ(SuchBuffer(2), "")
                    Suchen3 = UtilString.NZ(SuchBuffer(3), "")
                    Suchen4 = UtilString.NZ(SuchBuffer(4), "")
                    Suchen5 = UtilString.NZ(SuchBuffer(5), "")

                End If
            End If

            'Wenn die Suchanfrage ein " oder einen % aufweist dann UnscharfeSuche ausschalten
            If SuchWortSucheAusschalten(SuchBegriff) Then
                ' Only switches SuchNurLike on; it is never switched off here.
                SuchNurLike = True
            End If

            'HKZ Alle wenn keine HKZ eingegeben
            If UtilString.IsStringLeer(m_HKZ) Then
                ' Persists in m_HKZ, so the HKZ property reads "ALL" afterwards.
                m_HKZ = "ALL"
            End If
            'Sortierung
            SortierungAusgabe = [Enum].GetName(GetType(SucheSortieren), m_SucheSortieren)
            If m_SucheSortieren_Absteigend Then
                SortierungAusgabe = SortierungAusgabe + " DESC"
            End If

            ' A macro search clears all keys, so the macro number alone selects the articles.
            If Not UtilString.IsStringLeer(MakroNummer) Then
                'Es wird ein Makro gesucht, kein Suchbegriff
                Suchen1 = ""
                Suchen2 = ""
                Suchen3 = ""
                Suchen4 = ""
                Suchen5 = ""
            End If
            'Soll Artikel Suchen bei Eingabe eingeschaltet sein, Suchartikelanzahl begrenzen
            If m_ArtikelSuchenBeiEingabe Then
                ' Type-ahead search overrides the settings: BestellNr only, a new search, at most
                ' 30 hits, no star mode and ascending BestellNr order; the limit of 30 stays in
                ' m_MaxAnzahlArtikel.
                SuchIndex = SuchIndexe.cnstBestellNrSuche
                m_NeuerSuchVorgang = True
                m_MaxAnzahlArtikel = 30
                SternchenSuche = False
                SortierungAusgabe = [Enum].GetName(GetType(SucheSortieren), SucheSortieren.BestellNr)
            End If
            ' -1 is sent as the maximum and means showing only the ArtikelUGS rows without a new
            ' search.
            If m_AbAktuelledieNaechsten100 Then
                m_MaxAnzahlArtikel = -1 'Nur die Artikel aus ArtikelUGS anzeigen (Im Grid, nicht neu suchen)
                SternchenSuche = True
            End If
            If m_SuchErgebnisFiltern Then
                'Im Suchergebnis filtern
                m_SuchErgebnisFiltern = False

            End If
        Catch ex As Exception
            ' An exception skips the remaining steps, and callers continue with whatever was set
            ' so far.
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Fills cmd for a synchronous run of GetArtikel_SuchenRs after SuchParameterbesetzen;
    ''' AddWithValue takes each parameter type from its .NET value.
    ''' </summary>
    Private Function SuchenStoredParameterBesetzen(ByRef cmd As SqlClient.SqlCommand) As Boolean
        Dim blnRet As Boolean = True
        'Suchparameter nun besetzen
        SuchParameterbesetzen()
        Try
            cmd.Connection = DatenHandling_Tools.SqlConnector.GetSqlCon
            ' 300 seconds; the batched async path uses 18000 seconds instead.
            cmd.CommandTimeout = 300 'Timeout = 5 Minuten
            'Eingabeparameter
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "GetArtikel_SuchenRs"
            cmd.Parameters.AddWithValue("@IN_Nummer", 0)
            cmd.Parameters.AddWithValue("@IN_HKZ", UtilString.NZ(m_HKZ))
            cmd.Parameters.AddWithValue("@IN_Schlüssel_1", UtilString.NZ(Suchen1))
            cmd.Parameters.AddWithValue("@IN_Schlüssel_2", UtilString.NZ(Suchen2))
            cmd.Parameters.AddWithValue("@IN_Schlüssel_3", UtilString.NZ(Suchen3))
            cmd.Parameters.AddWithValue("@IN_Schlüssel_4", UtilString.NZ(Suchen4))
            cmd.Parameters.AddWithValue("@IN_SuchArt", SuchIndex)
            cmd.Parameters.AddWithValue("@IN_MaxAnzahlArtikel", m_MaxAnzahlArtikel)
            cmd.Parameters.AddWithValue("@IN_NurLikeSuche", SuchNurLike)
            cmd.Parameters.AddWithValue("@IN_MakroNummer", UtilString.NZ(m_MakroNummer, ""))
            cmd.Parameters.AddWithValue("@IN_UnscharfeSuche", UnscharfeSuche)
            cmd.Parameters.AddWithValue("@IN_NurLagerArtikel", m_NurLagerArtikel)
            cmd.Parameters.AddWithValue("@IN_LagerNummer", m_LagerNummer)
            cmd.Parameters.AddWithValue("@IN_SternchenSuche", SternchenSuche)
            cmd.Parameters.AddWithValue("@IN_NeueSuche", m_NeuerSuchVorgang)
            cmd.Parameters.AddWithValue("@IN_Sortierung", SortierungAusgabe)
            cmd.Parameters.AddWithValue("@IN_ProgID", m_ProgId)
            cmd.Parameters.AddWithValue("@IN_Zurück", m_ZurückBlättern)
            cmd.Parameters.AddWithValue("@IN_MitEinkaufspreis", m_MitEkBerechnung)
            cmd.Parameters.AddWithValue("@IN_AnzeigeArt", m_AnzeigeArt)
            cmd.Parameters.AddWithValue("@IN_LöschenDatum", m_LöschenDatum)
            cmd.Parameters.AddWithValue("@IN_InEigenemHKZSuchen", m_InEigenerHKZSuchen)
            cmd.Parameters.AddWithValue("@IN_EigeneHKZ", m_HKZ_Eigen)
            cmd.Parameters.AddWithValue("@IN_ArtikelUGS_Schreiben", m_ArtikelUGS_Schreiben)
            cmd.Parameters.AddWithValue("@IN_Filter_BestellNr", UtilString.NZ(m_Filter_BestellNr))
            cmd.Parameters.AddWithValue("@IN_Filter_ArtikelNr", UtilString.NZ(m_Filter_ArtikelNr))
            cmd.Parameters.AddWithValue("@IN_Filter_Kurztext", UtilString.NZ(m_Filter_Kurztext))
            cmd.Parameters.AddWithValue("@IN_Filter_Matchcode", UtilString.NZ(m_Filter_Matchcode))
            cmd.Parameters.AddWithValue("@IN_Filter_Warengruppe", UtilString.NZ(m_Filter_Warengruppe))
            cmd.Parameters.AddWithValue("@IN_Filter_Rabattgruppe", UtilString.NZ(m_Filter_Rabattgruppe))
            cmd.Parameters.AddWithValue("@IN_Filter_VonPreis", m_Filter_VonPreis)
            cmd.Parameters.AddWithValue("@IN_Filter_BisPreis", m_Filter_BisPreis)
            cmd.Parameters.AddWithValue("@IN_VorhandeneDatenFiltern", m_SuchErgebnisFiltern)
            cmd.Parameters.AddWithValue("@IN_FreieSuchAbfrage", UtilString.NZ(m_FreieSuchAbfrage))
            cmd.Parameters.AddWithValue("@IN_MakroMengenMulti", MakroMengenMulti)
            cmd.Parameters.AddWithValue("@IN_Filter_HKZ", UtilString.NZ(m_Filter_HKZ))
            cmd.Parameters.AddWithValue("@IN_GefundeneZumUebernehmenMarkieren", m_GefundeneZumUebernehmenMarkieren)
            cmd.Parameters.AddWithValue("@IN_Filter_Verkauft", m_Filter_Verkauft)
            cmd.Parameters.AddWithValue("@IN_Filter_Bestand", m_Filter_Bestand)
            cmd.Parameters.AddWithValue("@IN_Filter_VonEK", m_Filter_VonEk)
            cmd.Parameters.AddWithValue("@IN_Filter_BisEk", m_Filter_BisEk)
            cmd.Parameters.AddWithValue("@IN_WhereBedingung", UtilString.NZ(m_WhereBedingung))
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
        End Try
        Return blnRet
    End Function

    ''' <summary>
    ''' Runs one batch of GetArtikel_SuchenRs asynchronously with explicitly typed and sized
    ''' parameters, then waits on the UI thread until ArtikelSuchenFertig reports the end.
    ''' </summary>
    Private Function AsyncSucheStarten() As Boolean
        Dim blnRet As Boolean = True
        SuchParameterbesetzen()
        Dim SCB As New Datenbank.EvrovanSqlCommandBuilder 'Command zum übergeben an das Commandbuilder

        SCB = New Datenbank.EvrovanSqlCommandBuilder

        m_blnArtikelSucheLäuft = True

        SCB.Connection = DatenHandling_Tools.SqlConnector.GetSqlCon
        ' The connection is opened here if needed before the async command uses it.
        If SCB.Connection.State <> ConnectionState.Open Then SCB.Connection.Open()

        Try
            '	Positionen aufbauen
            '    Parameter -Name,                           Parameter-Type,                Parameter-Wert
            SCB.AddParameter("@IN_Nummer", SqlDbType.Int, "0")
            SCB.AddParameter("@IN_HKZ", SqlDbType.NVarChar, 4, m_HKZ)
            SCB.AddParameter("@IN_Schlüssel_1", SqlDbType.NVarChar, 20, Suchen1)
            SCB.AddParameter("@IN_Schlüssel_2", SqlDbType.NVarChar, 20, Suchen2)
            SCB.AddParameter("@IN_Schlüssel_3", SqlDbType.NVarChar, 20, Suchen3)
            SCB.AddParameter("@IN_Schlüssel_4", SqlDbType.NVarChar, 20, Suchen4)
            SCB.AddParameter("@IN_SuchArt", SqlDbType.Int, SuchIndex.ToString)
            SCB.AddParameter("@IN_MaxAnzahlArtikel", SqlDbType.Int, m_MaxAnzahlArtikel.ToString)
            SCB.AddParameter("@IN_NurLikeSuche", SqlDbType.Bit, SuchNurLike.ToString)
            SCB.AddParameter("@IN_MakroNummer", SqlDbType.NVarChar, 15, UtilString.NZ(m_MakroNummer, ""))
            SCB.AddParameter("@IN_UnscharfeSuche", SqlDbType.Bit, UnscharfeSuche.ToString)
            SCB.AddParameter("@IN_NurLagerArtikel", SqlDbType.Bit, m_NurLagerArtikel.ToString)
            SCB.AddParameter("@IN_LagerNummer", SqlDbType.Int, m_LagerNummer.ToString)
            SCB.AddParameter("@IN_SternchenSuche", SqlDbType.Bit, SternchenSuche.ToString)
            SCB.AddParameter("@IN_NeueSuche", SqlDbType.Bit, m_NeuerSuchVorgang.ToString)
            SCB.AddParameter("@IN_Sortierung", SqlDbType.NVarChar, 100, SortierungAusgabe)
            SCB.AddParameter("@IN_ProgID", SqlDbType.NVarChar, 20, m_ProgId)
            SCB.AddParameter("@IN_Zurück", SqlDbType.Bit, m_ZurückBlättern.ToString)
            SCB.AddParameter("@IN_MitEinkaufspreis", SqlDbType.Bit, m_MitEkBerechnung.ToString)
            SCB.AddParameter("@IN_AnzeigeArt", SqlDbType.Int, m_AnzeigeArt.ToString)
            SCB.AddParameter("@IN_LöschenDatum", SqlDbType.DateTime, m_LöschenDatum.ToString)
            SCB.AddParameter("@IN_InEigenemHKZSuchen", SqlDbType.Bit, m_InEigenerHKZSuchen.ToString)
            SCB.AddParameter("@IN_EigeneHKZ", SqlDbType.NVarChar, 4, m_HKZ_Eigen)
            SCB.AddParameter("@IN_ArtikelUGS_Schreiben", SqlDbType.Bit, m_ArtikelUGS_Schreiben.ToString)
            SCB.AddParameter("@IN_Filter_BestellNr", SqlDbType.NVarChar, 15, m_Filter_BestellNr)
            SCB.AddParameter("@IN_Filter_ArtikelNr", SqlDbType.NVarChar, 15, m_Filter_ArtikelNr)
            SCB.AddParameter("@IN_Filter_Kurztext", SqlDbType.NVarChar, 40, m_Filter_Kurztext)
            SCB.AddParameter("@IN_Filter_Matchcode", SqlDbType.NVarChar, 40, m_Filter_Matchcode)
            SCB.AddParameter("@IN_Filter_Warengruppe", SqlDbType.NVarChar, 3, m_Filter_Warengruppe)
            SCB.AddParameter("@IN_Filter_Rabattgruppe", SqlDbType.NVarChar, 4, m_Filter_Rabattgruppe)
            SCB.AddParameter("@IN_Filter_VonPreis", SqlDbType.Float, m_Filter_VonPreis.ToString)
            SCB.AddParameter("@IN_Filter_BisPreis", SqlDbType.Float, m_Filter_BisPreis.ToString)
            SCB.AddParameter("@IN_VorhandeneDatenFiltern", SqlDbType.Bit, m_SuchErgebnisFiltern.ToString)
            SCB.AddParameter("@IN_FreieSuchAbfrage", SqlDbType.NVarChar, 2000, m_FreieSuchAbfrage)
            SCB.AddParameter("@IN_MakroMengenMulti", SqlDbType.Int, MakroMengenMulti.ToString)
            SCB.AddParameter("@IN_Filter_HKZ", SqlDbType.NVarChar, 4, m_Filter_HKZ)
            SCB.AddParameter("@IN_GefundeneZumUebernehmenMarkieren", SqlDbType.Bit, m_GefundeneZumUebernehmenMarkieren.ToString)
            SCB.AddParameter("@IN_Filter_Verkauft", SqlDbType.Bit, m_Filter_Verkauft.ToString)
            SCB.AddParameter("@IN_Filter_Bestand", SqlDbType.Bit, m_Filter_Bestand.ToString)
            SCB.AddParameter("@IN_Filter_VonEK", SqlDbType.Float, m_Filter_VonEk.ToString)
            SCB.AddParameter("@IN_Filter_BisEk", SqlDbType.Float, m_Filter_BisEk.ToString)
            SCB.AddParameter("@IN_WhereBedingung", SqlDbType.NVarChar, 500, m_WhereBedingung)

            m_objAsyncQrySuche = New evrovanAsyncCommand


            '*********************************************************************************************
            'Anlegen der async Suche
            m_objAsyncQrySuche.Connection = SCB.Connection
            m_objAsyncQrySuche.Command = SCB.GetStoredProcCommand("GetArtikel_SuchenRs")
            m_objAsyncQrySuche.CallBackQueryFinished(AddressOf ArtikelSuchenFertig)
            m_objAsyncQrySuche.Command.CommandTimeout = 18000
            m_objAsyncQrySuche.StartQuery("Suche läuft", False)

            ' Polls every 500 ms and pumps window messages so the UI stays responsive, which also
            ' lets other UI events run during the batch.
            While m_blnArtikelSucheLäuft
                System.Threading.Thread.Sleep(500)
                Application.DoEvents()
            End While
            m_objAsyncQrySuche.Close()
            m_objAsyncQrySuche = Nothing
        Catch ex As Exception
            MsgBox(ex.ToString())
            blnRet = False
        Finally
        End Try
        Return blnRet
    End Function

    ''' <summary>
    ''' Returns the hits directly as a table; ArtikelUGS_Schreiben is forced False for this call,
    ''' and Nothing comes back after an exception.
    ''' </summary>
    Public Function GetArtikel_SuchenRs() As DataTable
        Dim cmd As New SqlClient.SqlCommand

        m_ArtikelUGS_Schreiben = False 'Soll nicht in ArtikelUGS geschrieben werden, 

        Try 'Suchparameter Nun besetzen
            If Not SuchenStoredParameterBesetzen(cmd) Then Return Nothing
            Return DatenHandling_Tools.SqlConnector.GetData(cmd)

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return Nothing
        Finally

        End Try
    End Function


    ''' <summary>
    ''' Same as the callback overload with no grid refresh between batches.
    ''' </summary>
    Public Sub Artikel_UGSTabelleFüllen()
        Artikel_UGSTabelleFüllen(Nothing)
    End Sub

    ''' <summary>
    ''' Fills this ProgId's ArtikelUGS rows; larger limits run in batches of 100 until enough rows
    ''' exist or a batch adds nothing, with delGridsAktualisieren called after each batch.
    ''' </summary>
    Public Sub Artikel_UGSTabelleFüllen(ByVal delGridsAktualisieren As ArtikelSuchFensterGridsCallBack)
        'Artikel_SuchenRs_PreisBerechnung wird in dieser Routine mit aufgerufen
        Dim cmd As New System.Data.SqlClient.SqlCommand

        m_ArtikelUGS_Schreiben = True
        ' Reset so each fill starts with the normal search; an empty first batch switches to the
        ' like search.
        SuchNurLike = False

        Try

            ' SuchParameterbesetzen rewrites SuchBegriff each batch, e.g. "BN=4711" becomes
            ' "4711"; restoring it before the next batch keeps the prefix so every batch searches
            ' the same way.
            Dim AktSuchString As String = SuchBegriff
            'Suchparameter Nun besetzen
            If MitVKZahlen Then VerkaufsZahlenErmitteln()

            'Wenn die Anzahl Artikel > 100 Dann immer Hundert Suchen
            If m_MaxAnzahlArtikel > 100 And Not m_AbAktuelledieNaechsten100 And Not DatenAufEinmalBereitstellen Then

                Dim akt_ArtikelAnzahl As Long = 0
                Dim Akt_SuchErg As Long = 0
                Dim Gewünschte_Anzahl As Long = m_MaxAnzahlArtikel

                m_NeuerSuchVorgang = True
                ' Each batch asks for 100; the desired total is restored after the loop.
                m_MaxAnzahlArtikel = 100
                ' Schleife um immer wieder eine Suche beginnend ab den letzten gefundenen Artikeln zu machen, 
                ' In UgsTabelle wird mit DcountIn der Artikeleintrag erst gezäglt wenn dieser nicht schon vorhanden ist
                ' Wenn bei zwei aufeinanderfolgenden Suchläufen die selbe Anzahl von Artikel gefunden wird, ferisch
                Do Until ArtikelSuchenStoppen
                    ' Example with 250 wanted: batches reach 100, 200, then 250 and stop; if a
                    ' batch leaves the count unchanged, e.g. 100 twice, the loop ends, and a count
                    ' of 0 repeats once with the like search before giving up.
                    AsyncSucheStarten()
                    'GridsAktualisieren als CallBack wenn der Grid aktuelisiert werden soll
                    If Not delGridsAktualisieren Is Nothing Then
                        delGridsAktualisieren.Invoke(True)
                    End If
                    ' Counts every ArtikelUGS row of this ProgId, marked takeover rows included.
                    akt_ArtikelAnzahl = DatenHandling_Tools.SqlConnector.DCount("HKZ", "ArtikelUGS", "ProgID='" & m_ProgId & "'")
                    If akt_ArtikelAnzahl = 0 Then
                        If SuchNurLike Then
                            Exit Do
                        Else
                            SuchNurLike = True
                        End If
                    ElseIf akt_ArtikelAnzahl = Akt_SuchErg Then
                        Exit Do
                    End If
                    ' Wenn die Anzal Artikel größer oder gleich der Gewünschte Anzahl ist
                    If akt_ArtikelAnzahl >= Gewünschte_Anzahl Then
                        Exit Do
                    End If
                    Akt_SuchErg = akt_ArtikelAnzahl
                    ' Following batches continue the previous search rather than starting over.
                    m_NeuerSuchVorgang = False
                    SuchBegriff = AktSuchString
                Loop
                m_MaxAnzahlArtikel = Gewünschte_Anzahl
            Else
                ' Unbatched path: one synchronous run writes the hits, then the grids are
                ' refreshed once.
                If SuchenStoredParameterBesetzen(cmd) Then
                    'Parameter Nun gebunden
                    cmd.ExecuteNonQuery()
                End If

                If Not delGridsAktualisieren Is Nothing Then
                    delGridsAktualisieren.Invoke(True)
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Returns True, so VerkaufsZahlenErmitteln always recalculates.
    ''' </summary>
    Private Function VKStatistikNeuRechnen() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Recalculates the sales top list over VonVkDatum to BisVkDatum with -1 for address group,
    ''' customer and evaluation number, before the search fills ArtikelUGS.
    ''' </summary>
    Private Sub VerkaufsZahlenErmitteln(Optional ByVal ArtikelOhneMengeLöschen As Boolean = True)
        'Hier wird die Verkaufsstatistik in den erweiterten Zustand versetzt, um für die 
        'Ausgabe auf dem suchgrid ermittelt zu werden
        If VKStatistikNeuRechnen() Then
            Dim objStatisik As New Daten.Statisik
            objStatisik.VonDatum = VonVkDatum
            objStatisik.BisDatum = BisVkDatum
            objStatisik.VonAdrGruppe = -1
            objStatisik.KundenNummer = -1
            objStatisik.AuswertungsNr = -1
            objStatisik.Artikel_TopListe_Berechnen(False)
        End If
    End Sub

#End Region
End Class
