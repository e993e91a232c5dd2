' Defines an abstract source of article master data for import. A derived class steps through its
' records with MoveFirst, MoveNext, EOF and RecordCount and exposes the current record's values
' through the overridable properties, whose initial values here act as defaults. Support flags and
' the feature functions that return False let the importing side ask what a given source supplies.
' The properties in the processing region hold status for the import; most of their setters raise
' PropertyChanged so a bound view can refresh. Errors and warnings build up as tagged lines in
' VerarbeitungInfo.
Imports System.ComponentModel
Imports LiBraSArtikelImport

Public MustInherit Class clsBaseArtikelStammdatenImport
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Navigation contract with no cursor state in this base class: what is positioned and
    ''' returned, and how EOF and RecordCount behave, is defined entirely by the derived class.
    ''' </summary>
    Public MustOverride Function MoveFirst() As clsBaseArtikelStammdatenImport
    Public MustOverride Function MoveNext() As clsBaseArtikelStammdatenImport
    Public MustOverride Function EOF() As Boolean
    Public MustOverride Function RecordCount() As Long
    ''' <summary>
    ''' The meaning of the Boolean result is left to the implementation.
    ''' </summary>
    Public MustOverride Function CloseFile() As Boolean

    ''' <summary>
    ''' Paired with Aktiv: the support flag defaults to False while the value defaults to True, so a
    ''' source that does not override the flag still reports the value as set.
    ''' </summary>
    Public Overridable Property Unterstuetzt_Aktiv As Boolean = False
    Public Overridable Property Aktiv As Boolean = True
    Public Overridable Property EigeneArtikelNummerEindeutig As Boolean

    Public Overridable Property EANEindeutig As Boolean = True
    Public Overridable Property EANNichtÄndern As Boolean = False
    Public Overridable Property NichtGefundeneArtikelAnlegen As Boolean = True

    ''' <summary>
    ''' Same pattern as Unterstuetzt_Aktiv, except that both the flag and the value default to
    ''' False.
    ''' </summary>
    Public Overridable Property Unterstuetzt_ManagedByBratavan As Boolean = False
    Public Overridable Property ManagedByBratavan As Boolean = False

    Public Overridable Property WarGrBlockieren As Boolean = False
    Public Overridable Property WarGrSchreibenWennBelegt As Boolean = True
    Public Overridable Property Katalogseite_B2C As String = ""
    Public Overridable Property Katalogseite_B2B As String = ""

    Public Overridable Property HerstellerName As String = ""
    Public Overridable Property HerstellerArtikelnummer As String
    Public Overridable Property Zolltarifnummer As String
    ''' <summary>
    ''' Each of these feature functions returns False unless a derived class overrides it, so a
    ''' source opts in only by overriding.
    ''' </summary>
    Public Overridable Function AsaphImport() As Boolean
        Return False
    End Function

    Public Overridable Function MatchcodeIstEindeutig() As Boolean
        Return False
    End Function

    Public Overridable Function BestandAddieren() As Boolean
        Return False
    End Function

    Public Overridable Property Unterstuetzt_PushArtikel As Boolean
    Public Overridable Property IsPushArtikel As Boolean
    Public Overridable Property IsBundleArtikel As Boolean
    Public Overridable Property GLN_Lieferant As String
    Public Overridable Property LieferantNr_LiBraS As Integer
    Public Overridable Property EAN As String
    Public Overridable Property Auflage As String
    Public Overridable Property Autor As String
    Public Overridable Property MatchCode As String
    Public Overridable Property MatchcodeSchreibenWennBelegt As Boolean = True
    Public Overridable Property Untertitel As String
    Public Overridable Property Titel As String
    Public Overridable Property Bezeichnung As String
    Public Overridable Property Ek As Double
    Public Overridable Property ListenEK As Double
    Public Overridable Property VK As Double
    Public Overridable Property VKBrutto As Double
    Public Overridable Property VKEmpfohlen As Double
    ''' <summary>
    ''' Quantity-like values here, MinBestellMenge and Preiseinheit default to 1 rather than 0, so a
    ''' source that never sets them yields 1.
    ''' </summary>
    Public Overridable Property Verkauf_Mindestabnahme As Double = 1
    Public Overridable Property AnzahlSeiten As Integer
    Public Overridable Property MwSt_Satz_LiBraS As Integer
    Public Overridable Property MwST_Satz As Double
    Public Overridable Property EigeneArtikelNr As String
    Public Overridable Property KatalogArtikelNr As String
    Public Overridable Property GewichtIn_Gramm As Double
    Public Overridable Property HöheIn_mm As Double
    Public Overridable Property BreiteIn_mm As Double
    Public Overridable Property TiefeIn_mm As Double
    Public Overridable Property ErscheinungDatum As Date
    Public Overridable Property Meldenummer As String
    ''' <summary>
    ''' Explicit backing field with a default of True. Unlike the processing properties below, this
    ''' setter raises no PropertyChanged.
    ''' </summary>
    Private blnPreisbindung As Boolean = True
    Public Overridable Property Preisbindung As Boolean
        Get
            Return blnPreisbindung
        End Get
        Set(ByVal value As Boolean)
            blnPreisbindung = value
        End Set
    End Property
    Public Overridable Property BestellNr As String
    Private dblMinBestellMenge As Double = 1
    Public Overridable Property MinBestellMenge As Double
        Get
            Return dblMinBestellMenge
        End Get
        Set(ByVal value As Double)
            dblMinBestellMenge = value
        End Set
    End Property
    ''' <summary>
    ''' Assigning Nothing to a DateTime yields DateTime.MinValue, not a null; the same holds for
    ''' VKDatum and for ErscheinungDatum, which has no initializer.
    ''' </summary>
    Public Overridable Property EKDatum As DateTime = Nothing
    Public Overridable Property VKDatum As DateTime = Nothing
    Public Overridable Property Bestand As Double
    Public Overridable Property MinBestand As Double
    Public Overridable Property MaxBestand As Double
    Public Overridable Property WarengruppeBezeichnung As String
    Public Overridable Property WarGrIndex As String = ""
    Public Overridable Property WarengruppenArt As String = "Buch;"
    Public Overridable Property Warengruppe As String
    Public Overridable Property Preiseinheit As Double = 1
    Public Overridable Property Einheit As String
    Public Overridable Property Verlag As String
    Public Overridable Property Verlag_ORG As String
    Public Overridable Property VerlagZusammenschlussBezeichnung As String
    Public Overridable Property BratavanNr As String
    Public Overridable Property KNONr As String
    Public Overridable Property UmbreitNr As String
    Public Overridable Property Einband As String
    Public Overridable Property Bemerkung As String
    Public Overridable Property Reihe As String
    Public Overridable Property BandNr As String
    ''' <summary>
    ''' These lists start as Nothing, as do the list properties below that have no initializer, so
    ''' consumers must check for Nothing before iterating.
    ''' </summary>
    Public Overridable Property EmpfohlenePreise As List(Of ArtikelEmpfohlenerPreis) = Nothing
    Public Overridable Property LieferantenCollection As List(Of TypLieferantDaten) = Nothing
    Public Overridable Property BundleArtikel As List(Of TypBundleArtikel) = Nothing
    Public Overridable Property GetSchlagworte As List(Of String)
    Public Overridable Property WeitereEAN As List(Of String)
    Public Overridable Property GetLagerbuchungen As List(Of TypBestandBuchung)
    Public Overridable Property VerpackungArtikel As List(Of TypArtikelVerpackungsArtikel)
    Public Overridable Property HauptartikelEnthältVerpackungsartikel As Boolean = True
    Public Overridable Property ListePreisgruppenVKs As List(Of TypArtikelGruppenVK)
#Region "Import-Verarbeitung"
    ''' <summary>
    ''' The event is named CallPropertyChanged because the Sub below already uses the name
    ''' PropertyChanged. Handlers bound through INotifyPropertyChanged still receive it.
    ''' </summary>
    Public Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Raises the notification with Me as the sender. The Name passed must match the property's
    ''' name for a binding to refresh.
    ''' </summary>
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' Plain auto-properties: changing them raises no notification.
    ''' </summary>
    Public Property Artikelident As Integer = 0
    Public Property Datenzeile As Integer = 0
    Public Property ArtikelVorhanden As Boolean = False

    ''' <summary>
    ''' New instances start marked for processing and not yet processed.
    ''' </summary>
    Dim blnVerarbeiten As Boolean = True
    Public Property Verarbeiten As Boolean
        Get
            Return blnVerarbeiten
        End Get
        Set(ByVal value As Boolean)
            blnVerarbeiten = value
            PropertyChanged("Verarbeiten")
        End Set
    End Property

    Dim blnVerarbeitet As Boolean = False
    Public Property Verarbeitet As Boolean
        Get
            Return blnVerarbeitet
        End Get
        Set(ByVal value As Boolean)
            blnVerarbeitet = value
            PropertyChanged("Verarbeitet")
        End Set
    End Property

    ''' <summary>
    ''' Starts as Nothing. VB's &amp; operator treats Nothing as an empty string, so the first
    ''' append needs no initialization.
    ''' </summary>
    Dim strVerarbeitungInfo As String
    Public Property VerarbeitungInfo As String
        Get
            Return strVerarbeitungInfo
        End Get
        Set(ByVal value As String)
            strVerarbeitungInfo = value
            PropertyChanged("VerarbeitungInfo")
        End Set
    End Property

    ''' <summary>
    ''' Each call goes through the property setter, so every append raises one notification. For
    ''' example, Fehler("x") followed by Warnung("y") leaves "ERR:x" CrLf "WARN:y" CrLf.
    ''' </summary>
    Public Sub AddVerarbeitungInfoFehler(ByVal S As String)
        VerarbeitungInfo &= "ERR:" & S & vbNewLine
    End Sub
    Public Sub AddVerabeitungInfoWarnung(ByVal S As String)
        VerarbeitungInfo &= "WARN:" & S & vbNewLine
    End Sub

    ''' <summary>
    ''' Setting the exception only raises its own notification; it does not change Verarbeitet or
    ''' VerarbeitungInfo.
    ''' </summary>
    Dim objVerarbeitungsFehler As Exception
    Public Property VerarbeitungsFehler As Exception
        Get
            Return objVerarbeitungsFehler
        End Get
        Set(ByVal value As Exception)
            objVerarbeitungsFehler = value
            PropertyChanged("VerarbeitungsFehler")
        End Set
    End Property

#End Region
End Class
