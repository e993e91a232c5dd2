Imports System.ComponentModel
Imports Quatero.Adressen.Allgemein
Imports quatero.Basis
Imports Quatero.Basis.App
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Bestellwesen.Daten.Vorgabewerte

Imports System.Windows
Imports Quatero.Basis.Forms

Public Class Vorgabewerte
    Implements INotifyPropertyChanged
#Region "Enums"

    Public Enum eVorgansArten
        Bestellung = 1
        Bestellung_Automodus = 2
        Bestellung_Mit_Preisvergleich = 3
        Preisanfrage = 4
        Preisanfrage_Mit_Preisvergleich = 5
        Reklamation = 6
    End Enum

    ''' <summary>
    ''' These numbers are the form type codes for the purchasing lists and reports.
    ''' </summary>
    Public Enum FormularTyp
        Bestellung_Uebersicht = 900
        Bestellung_Uebersicht_Detail = 901
        Bestellung_WarenEingang = 902
        Bestellung_LagerEntnahme = 903
        Bestellung_FinanzBericht = 904
        Bestellung_Überwachung = 905
    End Enum

#End Region
#Region "Eigenen Fenster Types"
    Public Property objBestellwesenFenster As Object


#End Region
#Region "Öffentlische Konstanten"
    ''' <summary>
    ''' All three kinds of process currently use the same form status, 90.
    ''' </summary>
    Public Const FormStatusBestellung As Integer = 90
    Public Const FormStatusPreisanfrage As Integer = 90
    Public Const FormStatusReklamation As Integer = 90
    ''' <summary>
    ''' This is the format name for drag-and-drop data. The source and the target must use the same
    ''' string.
    ''' </summary>
    Public Const cnstDragDropBestellung = "evrovanBestellPos"
#End Region

#Region "Private Deklarationen"
    Dim m_UGLPfad_Upload As String
    ''' <summary>
    ''' These built-in folders are only used until VorgebenLesen assigns the stored or default
    ''' values.
    ''' </summary>
    Dim m_GAEBPfad As String = "C:\GAEB\"
    Dim m_UGLPfad As String = "C:\UGL\"
    Dim m_UGSPfad As String = "C:\UGS\"
    Dim m_MitLagerBuchen As Boolean
    Dim m_MitKostenStellen As Boolean
    Dim m_MitKreditoren As Boolean
    Dim m_Bestellung_ProzentFertigAnzeigen As Boolean

    Private m_BeiBestandGleichBuchen As Boolean
    Private m_ZuletztInBearbeitung As String

    Private BeimLesen As Boolean = False
    ''' <summary>
    ''' This is Shared, so all instances use one connector.
    ''' </summary>
    Public Shared Property SqlConnector As New SqlConnector
    Property RegistryFirma As String = RegistryStr.RegistryFirma
    Dim m_Online_LfdNr As Integer
    Dim m_Online_Datum As Date
    Public Property BearbeiterAusAdressen As String
    Dim m_InfosZurBestellungAufbereiten As Boolean


#End Region

#Region "Allgemeine Vorgaben"
#Region "IBestellWesenVorgabewerte"
    Public Property DefaultLieferant As Integer
        Get
            Return m_DefaultLieferant
        End Get
        Set(value As Integer)
            m_DefaultLieferant = value
            ' This is stored per workstation in the registry, because LokalerWert is True.
            VorgabenSchreiben("Bestellung_DefaultLieferant", value, "int", True)
        End Set
    End Property
#End Region

    Public Property UGLPfad_Upload() As String
        Get

            ' An empty path is replaced by the Upload folder under the application path, and that
            ' replacement is kept in the field. The value also goes through
            ' MakeDirNameWithBackSlash on every read, including values that were set explicitly.
            If IsStringLeer(m_UGLPfad_Upload) Then m_UGLPfad_Upload = MakeDirNameWithBackSlash(App.ProgPfad.AnwendungsPfad) & "Upload"
            Return MakeDirNameWithBackSlash(m_UGLPfad_Upload)
        End Get
        Set(value As String)
            m_UGLPfad_Upload = value
            VorgabenSchreiben("GC_UGL_Pfad_Upload", value, "string", True)
        End Set
    End Property

    Public Property GAEBPfad As String
        Get
            Try
                ' Every read tries to create the folder if it is missing. Any failure, such as a
                ' bad drive or no rights, is swallowed, and the path is still returned. The setter
                ' itself never creates anything.
                If Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(m_GAEBPfad) = False Then Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(m_GAEBPfad)
            Catch ex As Exception

            End Try
            Return m_GAEBPfad

        End Get
        Set(value As String)
            m_GAEBPfad = value
            VorgabenSchreiben("GAEBPfad", value, "string", True)


        End Set
    End Property

    Public Property UGLPfad As String
        Get
            Try
                If Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(m_UGLPfad) = False Then Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(m_UGLPfad)
            Catch ex As Exception

            End Try
            Return m_UGLPfad

        End Get
        Set(value As String)
            m_UGLPfad = value
            VorgabenSchreiben("GC_UGL_Pfad", value, "string", True)

        End Set
    End Property

    Public Property UGSPfad As String
        Get
            Try
                If Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(m_UGSPfad) = False Then Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(m_UGSPfad)
            Catch ex As Exception

            End Try
            Return m_UGSPfad

        End Get
        Set(value As String)
            m_UGSPfad = value
            VorgabenSchreiben("UGSPfad", value, "string", True)

        End Set
    End Property

    Public ReadOnly Property ProgID As String
        Get


            ' A new Globals object is created on every read; nothing is cached.
            Dim sGlobal As New quatero.Basis.Globals
            Return sGlobal.ProgID


        End Get
    End Property

    Public Property MitLagerBuchen As Boolean
        Get
            Return m_MitLagerBuchen
        End Get
        Set(value As Boolean)
            m_MitLagerBuchen = value
            VorgabenSchreiben("MitLagerBuchen", value, "boolean", True)
        End Set


    End Property

    Public Property MitKostenStellen As Boolean
        Get
            Return m_MitKostenStellen
        End Get
        Set(value As Boolean)
            m_MitKostenStellen = value

            VorgabenSchreiben("MitKostenStellen", value, "boolean", True)
        End Set


    End Property

    Public Property MitKreditoren As Boolean
        Get
            Return m_MitKreditoren
        End Get
        Set(value As Boolean)
            m_MitKreditoren = value
            VorgabenSchreiben("MitKreditoren", value, "boolean", True)
        End Set


    End Property

    Public Property Bestellung_ProzentFertigAnzeigen As Boolean
        Get
            Return m_Bestellung_ProzentFertigAnzeigen
        End Get
        Set(value As Boolean)
            m_Bestellung_ProzentFertigAnzeigen = value
            ' False here makes this a database default, not a workstation setting.
            VorgabenSchreiben("Bestellung_ProzentFertigAnzeigen", value, "boolean", False)
        End Set
    End Property
#End Region

#Region "Lokale Vorgaben"
    Public Property BeiBestandGleichBuchen As Boolean
        Get
            Return m_BeiBestandGleichBuchen
        End Get
        Set(value As Boolean)
            m_BeiBestandGleichBuchen = value
            ' False here stores this setting in the database, not in the workstation registry.
            VorgabenSchreiben("BESTE_BeiBestandGleichBuchen", value, "boolean", False)
        End Set
    End Property
    Public Property ZuletztInBearbeitung As String
        Get
            Return m_ZuletztInBearbeitung
        End Get
        Set(value As String)
            m_ZuletztInBearbeitung = value
            VorgabenSchreiben("ZuletztInBearbeitung", value, "string", True)
        End Set
    End Property


#End Region
    Public Property Online_LfdNr As Integer
        Get
            ' UtilInt.NZ supplies 0 when the field holds no value.
            Return UtilInt.NZ(m_Online_LfdNr, 0)
        End Get
        Set(value As Integer)
            m_Online_LfdNr = value
            VorgabenSchreiben("OnLine_LfdNr", value, "int", False)

        End Set
    End Property
    Public Property Online_Datum As Date
        Get
            ' When no value is set, the getter falls back to the fixed date given here.
            Return UtilDate.NZ(m_Online_Datum, "01.01.1980")
        End Get
        Set(value As Date)
            m_Online_Datum = value
            VorgabenSchreiben("OnLine_Datum", value, "string", False)

        End Set
    End Property


    Public Property InfosZurBestellungAufbereiten As Boolean
        Get
            Return m_InfosZurBestellungAufbereiten
        End Get
        Set(value As Boolean)
            m_InfosZurBestellungAufbereiten = value
            VorgabenSchreiben("InfosZurBestellungAufbereiten", value, "boolean", True)
        End Set
    End Property
    Dim m_DefaultLieferant As Integer

    Public Property ImmerEigeneLieferanschrift As Boolean
        Get
            Return m_ImmerEigeneLieferanschrift
        End Get
        Set(value As Boolean)
            m_ImmerEigeneLieferanschrift = value
            PropertyChanged("ImmerEigeneLieferanschrift")
            VorgabenSchreiben("Bestellung_ImmerEigeneLieferanschrift", value, "boolean", False)
        End Set
    End Property
    Private m_ImmerEigeneLieferanschrift As Boolean
    Public Property Bestell_Rabatt_Text As String
        Get

            Return m_Bestell_Rabatt_Text

        End Get
        Set(value As String)
            m_Bestell_Rabatt_Text = value
            PropertyChanged("Bestell_Rabatt_Text")
            VorgabenSchreiben("Bestell_Rabatt_Text", value, "string", False)
        End Set
    End Property
    Private m_Bestell_Rabatt_Text As String

    Public Property Bestell_Zuschlag_Text As String
        Get
            Return m_Bestell_Zuschlag_Text

        End Get
        Set(value As String)
            m_Bestell_Zuschlag_Text = value
            PropertyChanged("Bestell_Zuschlag_Text")
            VorgabenSchreiben("Bestell_Zuschlag_Text", value, "string", False)
        End Set
    End Property

    Private m_Bestell_Zuschlag_Text As String


    ''' <summary>
    ''' Discounts are rounded to two places until VorgebenLesen loads a stored value.
    ''' </summary>
    Private m_Bestell_RabattRundenAuf As Integer = 2

    Public Property Bestell_RabattRundenAuf As Integer
        Get
            Return m_Bestell_RabattRundenAuf
        End Get
        Set(value As Integer)
            m_Bestell_RabattRundenAuf = value
            PropertyChanged("Bestell_RabattRundenAuf")
            VorgabenSchreiben("Bestellung_RabattRunden", value, "int", False)

        End Set
    End Property

    Public Property ZahlungstextNummer_Lokal As String
        Get
            Return m_ZahlungstextNummer_Lokal
        End Get
        Set(value As String)
            m_ZahlungstextNummer_Lokal = value
            VorgabenSchreiben("Zahlungstext", value, "string", True)
        End Set
    End Property
    Dim m_ZahlungstextNummer_Lokal As String
    Public Property SchlusstextNummer_Lokal As String
        Get
            Return m_SchlusstextNummer_Lokal
        End Get
        Set(value As String)
            m_SchlusstextNummer_Lokal = value
            VorgabenSchreiben("Schlusstext", value, "string", True)
        End Set
    End Property
    Dim m_SchlusstextNummer_Lokal As String


    Public Property VorTextNummer_Lokal As String
        Get
            Return m_VorTextNummer_Lokal
        End Get
        Set(value As String)
            m_VorTextNummer_Lokal = value
            VorgabenSchreiben("Vortext", value, "string", True)
        End Set
    End Property

    Dim m_VorTextNummer_Lokal As String


#Region "Default vorgaben"

    Public Property VorTextNummer As String
        Get
            Return m_VorTextNummer
        End Get
        Set(value As String)
            m_VorTextNummer = value
            VorgabenSchreiben("BESTE_BetreffText", value, "string", False)
        End Set
    End Property
    Private m_VorTextNummer As String

    Public Property SchlussTextNummer As String
        Get
            Return m_SchlussTextNummer
        End Get
        Set(value As String)
            m_SchlussTextNummer = value
            VorgabenSchreiben("BESTE_SchlußText", value, "string", False)

        End Set
    End Property
    Private m_SchlussTextNummer As String


    Public Property ZahlBedingungNummer As String
        Get
            Return m_ZahlBedingungNummer
        End Get
        Set(value As String)
            m_ZahlBedingungNummer = value
            VorgabenSchreiben("BESTE_ZahlBedingung", value, "string", False)
        End Set
    End Property
    Dim m_ZahlBedingungNummer As String
#End Region
    Public Property VorgangsArtBeimAnlegen As eVorgansArten
        Get
            Return m_VorgangsArtBeimAnlegen
        End Get
        Set(value As eVorgansArten)
            m_VorgangsArtBeimAnlegen = value
            VorgabenSchreiben("VorgangsArtBeimAnlegen", value, "int", True)
        End Set
    End Property
    Dim m_VorgangsArtBeimAnlegen As eVorgansArten
    Public Property MitZuschlag As Boolean
        Get
            Return m_MitZuschlag
        End Get
        Set(value As Boolean)
            m_MitZuschlag = value
            PropertyChanged("MitZuschlag")
            VorgabenSchreiben("MitZuschlag", value, "boolean", True)
        End Set
    End Property
    Dim m_MitZuschlag As Boolean
    Public Property MitLangUndKurzText As Boolean
        Get
            Return m_MitLangUndKurzText
        End Get
        Set(value As Boolean)
            m_MitLangUndKurzText = value
            PropertyChanged("MitLangUndKurzText")
            VorgabenSchreiben("MitLangUndKurzText", value, "boolean", True)


        End Set
    End Property
    Dim m_MitLangUndKurzText As Boolean
    Public Property MitLangText As Boolean
        Get
            Return m_MitLangText
        End Get
        Set(value As Boolean)
            m_MitLangText = value
            PropertyChanged("MitLangText")
            VorgabenSchreiben("MitLangText", value, "boolean", True)

        End Set

    End Property
    Dim m_MitLangText As Boolean
    Public Property MitMwst As Boolean
        Get
            Return m_MitMwst

        End Get
        Set(value As Boolean)
            m_MitMwst = value
            PropertyChanged("MitMwst")
            VorgabenSchreiben("MitMwst", value, "boolean", True)

        End Set
    End Property

    Dim m_MitMwst As Boolean

    Public Property MitAlternativEventual As Boolean
        Get
            Return m_MitAlternativEventual
        End Get
        Set(value As Boolean)
            m_MitAlternativEventual = value
            PropertyChanged("MitAlternativEventual")
            VorgabenSchreiben("Beste_MitAlternativEventual", value, "boolean", True)
        End Set
    End Property
    Dim m_MitAlternativEventual As Boolean

    Public Property MitLagerMenge As Boolean
        Get
            Return m_MitLagerMenge

        End Get
        Set(value As Boolean)
            m_MitLagerMenge = value
            PropertyChanged("MitLagerMenge")
            VorgabenSchreiben("Beste_MitLagerMenge", value, "boolean", False)
        End Set
    End Property
    Private m_MitLagerMenge As Boolean

    Public Property RabatttextDrucken As Boolean
        Get
            Return m_RabatttextDrucken
        End Get
        Set(value As Boolean)
            m_RabatttextDrucken = value
            PropertyChanged("RabatttextDrucken")
            VorgabenSchreiben("RabatttextDrucken", value, "boolean", True)
        End Set
    End Property
    Dim m_RabatttextDrucken As Boolean


    ''' <summary>
    ''' Like the plain properties below, this is only filled by VorgebenLesen and is never saved by
    ''' this class.
    ''' </summary>
    Public Property Lager_Buchungsprotokoll As Integer

    Public Property RabattTextZeile1NichtDrucken As Boolean
        Get
            Return m_RabattTextZeile1NichtDrucken
        End Get
        Set(value As Boolean)
            m_RabattTextZeile1NichtDrucken = value
            PropertyChanged("RabattTextZeile1NichtDrucken")
            VorgabenSchreiben("RabattTextZeile1NichtDrucken", value, "boolean", True)
        End Set
    End Property
    Private m_RabattTextZeile1NichtDrucken As Boolean
    Public Property MengeAnspringen As Boolean
        Get
            Return m_MengeAnspringen
        End Get
        Set(value As Boolean)
            m_MengeAnspringen = value
            PropertyChanged("MengeAnspringen")
            VorgabenSchreiben("MengeAnspringen", value, "boolean", True)
        End Set
    End Property
    Private m_MengeAnspringen As Boolean


    Public Property VKAnspringen As Boolean
        Get
            Return m_VKAnspringen
        End Get
        Set(value As Boolean)
            m_VKAnspringen = value
            PropertyChanged("VKAnspringen")
            VorgabenSchreiben("VKAnspringen", value, "boolean", True)
        End Set
    End Property
    Private m_VKAnspringen As Boolean

    Public Property BestellNrDrucken As Boolean
        Get
            Return m_BestellNrDrucken
        End Get
        Set(value As Boolean)
            m_BestellNrDrucken = value
            PropertyChanged("BestellNrDrucken")
            VorgabenSchreiben("BestellNrDrucken", value, "boolean", True)
        End Set
    End Property
    Private m_BestellNrDrucken As Boolean


    Public Property DruckVorlage_Listen As Integer
        Get
            Return m_DruckVorlage_Listen
        End Get
        Set(value As Integer)
            m_DruckVorlage_Listen = value
            PropertyChanged("DruckVorlage_Listen")
            VorgabenSchreiben("m_DruckVorlage_Listen", value, "int", True)
        End Set
    End Property

    ''' <summary>
    ''' Every print template starts at 1, the same fallback that Get_DruckFormVorlage returns.
    ''' </summary>
    Private m_DruckVorlage_Listen As Integer = 1


    Public Property DruckVorlage As Integer
        Get
            Return m_DruckVorlage
        End Get
        Set(value As Integer)
            m_DruckVorlage = value
            PropertyChanged("DruckVorlage")
            VorgabenSchreiben("DruckVorlage", value, "int", True)

        End Set
    End Property
    Private m_DruckVorlage As Integer = 1

    Public Property DruckVorlage_PreisAnfrage As Integer
        Get
            Return m_DruckVorlage_PreisAnfrage
        End Get
        Set(value As Integer)
            m_DruckVorlage_PreisAnfrage = value
            PropertyChanged("DruckVorlage_PreisAnfrage")
            VorgabenSchreiben("DruckVorlage_PreisAnfrage", value, "int", True)
        End Set
    End Property
    Private m_DruckVorlage_PreisAnfrage As Integer = 1

    Public Property DruckVorlage_Reklamation As Integer
        Get
            Return m_DruckVorlage_Reklamation
        End Get
        Set(value As Integer)
            m_DruckVorlage_Reklamation = value
            PropertyChanged("DruckVorlage_Reklamation")
            VorgabenSchreiben("DruckVorlage_Reklamation", value, "int", True)

        End Set
    End Property
    Private m_DruckVorlage_Reklamation As Integer = 1

    Public Property MultiVorgabe As Double
        Get
            Return m_MultiVorgabe
        End Get
        Set(value As Double)
            m_MultiVorgabe = value
            PropertyChanged("MultiVorgabe")
            VorgabenSchreiben("MultiVorgabe", value, "double", True)
        End Set
    End Property
    Private m_MultiVorgabe As Double


    Public Property AnzLeerZeilen As Integer
        Get
            Return m_AnzLeerZeilen
        End Get
        Set(value As Integer)
            m_AnzLeerZeilen = value
            PropertyChanged("AnzLeerZeilen")
            VorgabenSchreiben("AnzLeerZeilen", value, "int", True)
        End Set
    End Property
    Private m_AnzLeerZeilen As Integer

    Public Property MengenEinheitDrucken As Boolean
        Get
            Return m_MengenEinheitDrucken
        End Get
        Set(value As Boolean)
            m_MengenEinheitDrucken = value
            PropertyChanged("MengenEinheitDrucken")
            VorgabenSchreiben("MengenEinheitDrucken", value, "boolean", True)

        End Set
    End Property
    Private m_MengenEinheitDrucken As Boolean


    Public Property PreiseDrucken As Boolean
        Get
            Return m_PreiseDrucken
        End Get
        Set(value As Boolean)
            m_PreiseDrucken = value
            PropertyChanged("PreiseDrucken")
            VorgabenSchreiben("PreiseDrucken", value, "boolean", True)

        End Set
    End Property
    Private m_PreiseDrucken As Boolean


    Public Property BestellnummernZusammenfassen As Boolean
        Get
            Return m_BestellnummernZusammenfassen
        End Get
        Set(value As Boolean)
            m_BestellnummernZusammenfassen = value
            PropertyChanged("BestellnummernZusammenfassen")
            VorgabenSchreiben("BestellnummernZusammenfassen", value, "boolean", True)

        End Set
    End Property
    Private m_BestellnummernZusammenfassen As Boolean

    Public Property Bestell_RabattVerarbeitung As Integer
        Get
            Return m_Bestell_RabattVerarbeitung
        End Get
        Set(value As Integer)
            m_Bestell_RabattVerarbeitung = value
            PropertyChanged("Bestell_RabattVerarbeitung")
            VorgabenSchreiben("Bestell_RabattVerarbeitung", value, "int", True)
        End Set
    End Property
    Private m_Bestell_RabattVerarbeitung As Integer
#Region "Textvorgabe"
    Public Enum eTextArt
        VorText = 1
        SchlussText = 2
        ZahlText = 3
    End Enum
#End Region

    Private Property m_Beste_BuchungsArt As Integer

    ''' <summary>
    ''' This value is kept in memory only. The setter saves nothing, so a change lasts only until
    ''' VorgebenLesen runs again in a new instance.
    ''' </summary>
    Public Property Bestell_BuchungsArt As Integer
        Get
            Return m_Beste_BuchungsArt
        End Get
        Set(value As Integer)
            m_Beste_BuchungsArt = value
        End Set
    End Property

#Region "Aktuelle Werte"
    Private m_TextGroesse_Wizard As Double
    Public Property TextGroesse_Wizard As Double
        Get
            Return m_TextGroesse_Wizard
        End Get
        Set(value As Double)
            m_TextGroesse_Wizard = value
            PropertyChanged("TextGroesse_Wizard")
            VorgabenSchreiben("TextGroesse_Wizard", value, "double", True)
        End Set
    End Property

    Private m_TextGroesse_Main As Double

    Public Property TextGroesse_Main As Double
        Get
            Return m_TextGroesse_Main

        End Get
        Set(value As Double)
            m_TextGroesse_Main = value
            PropertyChanged("TextGroesse_Main")
            VorgabenSchreiben("TextGroesse_Main", value, "double", True)
        End Set
    End Property
#End Region

    Public Property Artikel_MwstSatz_Voll As Double

    Public Property Artikel_MwstSatz_Halb As Double

    Public Property ZahlungZiel As Integer

    Public Property SkontoZiel As Integer

    Public Property SkontoProzent As Double

    Public Property Bestell_MwstAusgabe As Integer
    Public Property BestellVorgang_Projekt As Boolean
    Public Property Bestellwesen_TestModus As Boolean = False




#Region "Bearbeitungs und ArtStatus"
    ''' <summary>
    ''' This is the item type for status combo boxes: the enum value plus its display text.
    ''' </summary>
    Public Class BearbeitungsStatus_Struct_cbo
        Public Property StatusNr As Integer
        Public Property Bezeichnung As String
    End Class

    Function GetBearbeitungsStatusCollection() As Collection
        Dim Ret As New Collection
        ' Alle (0) is included as a selectable entry. Underscores become spaces for display, so
        ' Bestellung_auf_Abruf is shown as "Bestellung auf Abruf".
        For Each sStatus As eBearbeitungsStatus In [Enum].GetValues(GetType(eBearbeitungsStatus))
            Dim S As New BearbeitungsStatus_Struct_cbo
            S.StatusNr = CInt(sStatus)
            S.Bezeichnung = [sStatus].ToString.Replace("_", " ")
            Ret.Add(S)
        Next
        Return Ret
    End Function

#End Region

    ''' <summary>
    ''' For Alle, or any other value, only a message is shown and no template is stored.
    ''' </summary>
    Sub Set_DruckFormVorlage(Art As eArt, Vorlage As Integer)
        If Art = eArt.Bestellung Then
            DruckVorlage = Vorlage
        ElseIf Art = eArt.Preisanfrage Then
            DruckVorlage_PreisAnfrage = Vorlage
        ElseIf Art = eArt.Reklamation Then
            DruckVorlage_Reklamation = Vorlage
        Else
            MsgBox("Keine Druckvorlage für diesen Status gefunden:" & UtilInt.NZ(Art, 0))
        End If
    End Sub
    ''' <summary>
    ''' Only the three real kinds have their own template. Alle, or any other value, shows a message
    ''' and falls back to template 1.
    ''' </summary>
    Function Get_DruckFormVorlage(Art As eArt) As Integer
        If Art = eArt.Bestellung Then Return DruckVorlage
        If Art = eArt.Preisanfrage Then Return DruckVorlage_PreisAnfrage
        If Art = eArt.Reklamation Then Return DruckVorlage_Reklamation
        MsgBox("Keine Druckvorlage für diesen Status gefunden:" & UtilInt.NZ(Art, 0))
        Return 1



    End Function

    ''' <summary>
    ''' The list holds a single field name, "Liefermenge".
    ''' </summary>
    Public Function GetAbschlussFelderCollection() As Collection
        Dim Ret As New Collection
        Ret.Add("Liefermenge")
        Return Ret
    End Function
#Region "Vergleichsparameter"
    Public Enum eVergleichsOperatoren
        undefiniert = 0
        gleich = 1
        kleiner = 2
        kleiner_gleich = 3
        größer = 4
        größer_gleich = 5
        ungleich = 6
        zwischen = 7
    End Enum
    Function GetVergleichOperatorCollection() As Collection
        Dim Ret As New Collection
        ' Enum.GetValues returns the members sorted by value. Because Collection is one-based,
        ' item 1 is undefiniert (0) and item n is the operator with value n-1.
        For Each sVergleichOperator As eVergleichsOperatoren In [Enum].GetValues(GetType(eVergleichsOperatoren))
            Ret.Add([sVergleichOperator].ToString.Replace("_", " "))
        Next
        Return Ret
    End Function

#End Region

#Region "Klassifikation der Bestellvorgänge"
    Public Enum eArt_OhneAlle
        Bestellung = 1
        Preisanfrage = 2
        Reklamation = 3
    End Enum

    ''' <summary>
    ''' Preisanfrage and Reklamation take the implicit values 2 and 3. These match eArt_OhneAlle, so
    ''' values can be cast between the two enums except for Alle.
    ''' </summary>
    Public Enum eArt
        Alle = 0
        Bestellung = 1
        Preisanfrage
        Reklamation

    End Enum

    Function GetArtCollection() As Collection
        Dim Ret As New Collection
        ' Alle is included here as well, so a combo box built from this list offers it alongside
        ' the three real kinds.
        For Each sArt As eArt In [Enum].GetValues(GetType(eArt))
            Dim S As New Art_Struct_cbo
            S.Art = CInt(sArt)
            S.Bezeichnung = [sArt].ToString.Replace("_", " ")
            Ret.Add(S)
        Next
        Return Ret
    End Function


    ''' <summary>
    ''' This is the item type for kind combo boxes: the eArt value plus its display text.
    ''' </summary>
    Public Class Art_Struct_cbo
        Public Property Art As Integer
        Public Property Bezeichnung As String
    End Class
#End Region


    Public Enum eDatenQuelle
        Undefiniert = -1
        Leer = 1
        Projekt = 2
        Regie = 3
        Lager = 4
    End Enum

    Public Enum eAuffüllenAuf
        Optimal = 1
        Maximal = 2
        UGS = 3
    End Enum
    Public Enum eAnschriftArt
        HändlerAnschrift = 1
        LieferAnschrift = 2
    End Enum
    ''' <summary>
    ''' Abgeschlossen is followed by 7 and 8, and then the numbering jumps to 10 and 20. These
    ''' numbers must stay equal to eStatus, because both enums describe the same stored status.
    ''' </summary>
    Public Enum eBearbeitungsStatus
        Alle = 0
        Erfasst = 1
        Teilbestellt = 2
        Bestellt = 3
        Teilgeliefert = 4
        Geliefert = 5
        Abgeschlossen = 6
        Bestellung_auf_Abruf = 7
        Storniert = 8
        Angefragt = 10
        Reklamation = 20
    End Enum
    ''' <summary>
    ''' This is the same numbering as eBearbeitungsStatus, but without Alle. It is used where a real
    ''' status is required, for example in BearbeitungZugelassen.
    ''' </summary>
    Public Enum eStatus
        Erfasst = 1
        Teilbestellt = 2
        Bestellt = 3
        Teilgeliefert = 4
        Geliefert = 5
        Abgeschlossen = 6
        Bestellung_auf_Abruf = 7
        Storniert = 8
        Angefragt = 10
        Reklamation = 20
    End Enum
    Public Enum eMwstAusgabe
        Mit_MwSt = 0
        Inklusive_Mwst = 2
        Ohne_MwSt = 3
        ''' <summary>
        ''' This takes the implicit value 4, one more than Ohne_MwSt.
        ''' </summary>
        Paragraph_13b
    End Enum
    Public Enum eMwsSatz
        Voll = 1
        Halb = 2
        Keine = 3
    End Enum

    ''' <summary>
    ''' Only Erfasst, Angefragt and Reklamation allow editing; every other status returns False.
    ''' </summary>
    Public Function BearbeitungZugelassen(Status As eStatus) As Boolean
        Select Case Status
            Case eStatus.Erfasst, eStatus.Angefragt, eStatus.Reklamation, eStatus.Angefragt
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' LokalerWert True saves the value per workstation in the EvrovanBestellwesen registry
    ''' section. False saves it as a company-wide default through the Vorgabe classes. DatenFormat
    ''' must be exactly "string", "int", "double" or "boolean"; any other text only shows a message
    ''' and saves nothing.
    ''' </summary>
    Private Sub VorgabenSchreiben(Key As String, Value As Object, DatenFormat As String, Optional LokalerWert As Boolean = False)
        ' While VorgebenLesen is loading, BeimLesen is True and nothing is written back. Without
        ' this check, every setter called during loading would immediately save the value it just
        ' read to the registry or the database.
        If BeimLesen Then Exit Sub
        Dim regStr = New RegistryStr(Registry.RegistrySection.EvrovanBestellwesen)
        Dim regBool = New RegistryBool(Registry.RegistrySection.EvrovanBestellwesen)
        Dim regInt = New RegistryInt(Registry.RegistrySection.EvrovanBestellwesen)
        Dim regDouble = New RegistryDouble(Registry.RegistrySection.EvrovanBestellwesen)

        Dim vorInt = New VorgabeInt
        Dim vorDouble = New VorgabeDouble
        Dim vorBool = New VorgabeBool
        Dim vorStr = New VorgabeStr

        Select Case DatenFormat
            ' Dates also go through this branch. Online_Datum passes a Date with "string", so it
            ' is saved as text.
            Case "string"
                Dim sValue As String = UtilString.NZ(Value)
                If LokalerWert Then regStr.SaveSetting(Key, sValue) Else VorgabeStr.SaveVorgabewert(Key, sValue)

            Case "int"
                Dim intVal As Integer = UtilInt.NZ(Value)
                If LokalerWert Then
                    Select Case Key
                        Case "TerminalNummer" : regInt.SaveSetting(Key, intVal)
                        Case Else : regInt.SaveSetting(Key, intVal)
                    End Select
                Else : VorgabeInt.SaveVorgabewert(Key, intVal)
                End If

            Case "double"
                Dim douVal As Double = UtilDouble.NZ(Value)
                If LokalerWert Then regDouble.SaveSetting(Key, douVal) Else VorgabeDouble.SaveVorgabewert(Key, douVal)

            Case "boolean"
                Dim boolVal As Boolean = UtilBool.NZ(Value)
                If LokalerWert Then regBool.SaveSetting(Key, boolVal) Else VorgabeBool.SaveVorgabewert(Key, boolVal)
            Case Else
                MsgBox("VorgabenSchreiben: DatenFormat nicht unterstützt")
        End Select

    End Sub

    ''' <summary>
    ''' Values shared by the company come from the database through the Vorgabe classes. Workstation
    ''' values come from the registry. Where nothing is stored, the second argument of each call
    ''' supplies the default.
    ''' </summary>
    Private Sub VorgebenLesen()
        Dim regStr = New RegistryStr(Registry.RegistrySection.Registry)
        Dim regStr36 = New RegistryStr(Registry.RegistrySection.EvrovanBestellwesen)
        Dim regBool = New RegistryBool(Registry.RegistrySection.EvrovanBestellwesen)
        Dim regInt = New RegistryInt(Registry.RegistrySection.EvrovanBestellwesen)
        Dim regDouble = New RegistryDouble(Registry.RegistrySection.EvrovanBestellwesen)
        Dim regInt36 = New RegistryInt(Registry.RegistrySection.EvrovanBestellwesen)

        Dim vorStr = New VorgabeStr
        Dim vorInt = New VorgabeInt
        Dim vorDouble = New VorgabeDouble
        ' This must be set before the first property assignment below, because each setter calls
        ' VorgabenSchreiben.
        BeimLesen = True
        Try
            BeimLesen = True
            ' ProgInit runs before any value is read.
            DiverseFunktionen.ProgInit()

            BestellVorgang_Projekt = VorgabeBool.GetVorgabewert("BestellVorgang_Projektbezogen", False)
            Bestellwesen_TestModus = VorgabeBool.GetVorgabewert("Bestellwesen_TestModus", False)
            ' This is read as an Integer and then converted to Boolean. The default -1 converts to
            ' True, and a stored 0 gives False.
            Bestellung_ProzentFertigAnzeigen = UtilBool.NZ(VorgabeInt.GetVorgabewert("Bestellung_ProzentFertigAnzeigen", -1))
            Bestell_BuchungsArt = UtilInt.NZ(VorgabeInt.GetVorgabewert("BESTE_BuchnungsArt", 1))

            Online_Datum = UtilDate.NZ(VorgabeStr.GetVorgabewert("Online_Datum"))
            Online_LfdNr = UtilInt.NZ(VorgabeInt.GetVorgabewert("Online_LfdNr"))

            Dim Glob As New Globals
            ' If Globals supplies no rate, the fallbacks are 19 for the full rate and 7 for the
            ' half rate.
            Artikel_MwstSatz_Voll = UtilDouble.NZ(Glob.MwstVollSatz, 19)
            Artikel_MwstSatz_Halb = UtilDouble.NZ(Glob.MwstHalbSatz, 7)


            BeiBestandGleichBuchen = UtilBool.NZ(VorgabeBool.GetVorgabewert("BESTE_BeiBestandGleichBuchen", False))
            ImmerEigeneLieferanschrift = UtilBool.NZ(VorgabeBool.GetVorgabewert("Bestellung_ImmerEigeneLieferanschrift", False))

            VorTextNummer = VorgabeStr.GetVorgabewert("BESTE_BetreffText")
            SchlussTextNummer = VorgabeStr.GetVorgabewert("BESTE_SchlußText")
            ZahlBedingungNummer = VorgabeStr.GetVorgabewert("BESTE_ZahlBedingung")
            MitLagerMenge = UtilBool.NZ(VorgabeBool.GetVorgabewert("BESTE_MitLagerMenge", True))
            ZahlungZiel = VorgabeInt.GetVorgabewert("KundeDefaultZahlungsfrist", 14)
            SkontoZiel = VorgabeInt.GetVorgabewert("KundeDefaultSkontofrist", 14)
            ' The database holds skonto as a percentage, and the property holds the fraction. A
            ' stored 2 becomes 0.02.
            SkontoProzent = VorgabeDouble.GetVorgabewert("KundeDefaultSkonto", 0) / 100
            Bestell_MwstAusgabe = VorgabeInt.GetVorgabewert("Bestell_MwstAusgabe", 0)
            Lager_Buchungsprotokoll = VorgabeInt.GetVorgabewert("Buchungsprotokoll", 1)

            Bestell_RabattRundenAuf = VorgabeInt.GetVorgabewert("Bestellung_RabattRunden", 2)
            Bestell_Rabatt_Text = VorgabeStr.GetVorgabewert("Bestell_Rabatt_Text", "Rabatt")

            Bestell_Zuschlag_Text = VorgabeStr.GetVorgabewert("Bestell_Zuschlag_Text", "Zuschlag")
            '*************************************************************
            'Rechnerabhängig
            ZuletztInBearbeitung = UtilString.NZ(regStr36.GetSetting("ZuletztInBearbeitung"), "")
            Bestell_RabattVerarbeitung = regInt36.GetSetting("Bestell_RabattVerarbeitung", 2)

            UGSPfad = UtilString.NZ(regStr36.GetSetting("UGSPfad"), "C:\UGS\")
            UGLPfad = UtilString.NZ(regStr36.GetSetting("GC_UGL_Pfad"), "C:\UGL\")
            GAEBPfad = UtilString.NZ(regStr36.GetSetting("GAEBPfad"), "C:\GAEB\")
            ' An empty default is intended here. With an empty value, the UGLPfad_Upload getter
            ' falls back to the Upload folder under the application path.
            UGLPfad_Upload = UtilString.NZ(regStr36.GetSetting("GC_UGL_Pfad_Upload"), "")

            ' This value is read from the general Registry section, not from EvrovanBestellwesen
            ' like the other workstation values.
            BearbeiterAusAdressen = regStr.GetSetting("Bearbeiter")

            InfosZurBestellungAufbereiten = regBool.GetSetting("InfosZurBestellungAufbereiten", True)

            ZahlungstextNummer_Lokal = regStr36.GetSetting("Zahlungtext")
            SchlusstextNummer_Lokal = regStr36.GetSetting("Schlusstext")
            VorTextNummer_Lokal = regStr36.GetSetting("Vortext")
            VorgangsArtBeimAnlegen = regInt36.GetSetting("VorgangsArtBeimAnlegen", eVorgansArten.Bestellung)
            DefaultLieferant = regInt36.GetSetting("Bestellung_DefaultLieferant", 0)

            MitLagerBuchen = regBool.GetSetting("MitLagerBuchen", True)
            MitKostenStellen = regBool.GetSetting("MitKostenStellen", False)
            MitKreditoren = regBool.GetSetting("MitKreditoren", False)
            MitAlternativEventual = regBool.GetSetting("BESTE_MitAlternativEventual", True)
            TextGroesse_Wizard = regDouble.GetSetting("TextGroesse_Wizard", 1)
            TextGroesse_Main = regDouble.GetSetting("TextGroesse_Main", 1)
            MitLangText = regBool.GetSetting("MitLangText", True)
            MitLangUndKurzText = regBool.GetSetting("MitLangUndKurzText", True)
            MitMwst = regBool.GetSetting("MitLangUndMitMwstKurzText", True)
            MitZuschlag = regBool.GetSetting("MitZuschlag", True)
            RabatttextDrucken = regBool.GetSetting("RabatttextDrucken", True)
            RabattTextZeile1NichtDrucken = regBool.GetSetting("RabattTextZeile1NichtDrucken", True)
            MengeAnspringen = regBool.GetSetting("MengeAnspringen", True)
            VKAnspringen = regBool.GetSetting("VKAnspringen", True)
            MengenEinheitDrucken = regBool.GetSetting("MengenEinheitDrucken", True)
            BestellNrDrucken = regBool.GetSetting("BestellNrDrucken", True)
            BestellnummernZusammenfassen = regBool.GetSetting("BestellnummernZusammenfassen", True)
            Bestell_RabattVerarbeitung = regBool.GetSetting("Bestell_RabattVerarbeitung", True)
            PreiseDrucken = regBool.GetSetting("PreiseDrucken", True)
            AnzLeerZeilen = regInt36.GetSetting("AnzLeerZeilen", 0)
            MultiVorgabe = regDouble.GetSetting("MultiVorgabe", 1)
            DruckVorlage = regInt36.GetSetting("DruckVorlage", 1)
            DruckVorlage_PreisAnfrage = regInt36.GetSetting("DruckVorlage_PreisAnfrage", 1)
            DruckVorlage_Reklamation = regInt36.GetSetting("DruckVorlage_Reklamation", 1)
            DruckVorlage_Listen = regInt36.GetSetting("DruckVorlage_Listen", 1)
            ' Only from here on do setter calls save their values again.
            BeimLesen = False
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Public Function TexteLesen(Nummer As String, TextArt As eTextArt) As String
        ' Single quotes in Nummer are doubled so the value stays inside the SQL string literal.
        ' TextArt is concatenated as its integer value, for example ZahlText gives "Kennung=3". If
        ' no row matches, UtilString.NZ turns the missing value into the result.
        Return UtilString.NZ(SqlConnector.DLookUp("Text", "VorSchlussText", "Nummer='" & Replace(Nummer, "'", "''") & "' AND Kennung=" & TextArt))
    End Function
#Region "MwStFaktor"
    ''' <summary>
    ''' The result is a rate in one of three forms. With a stored full rate of 19 it is 0.19 by
    ''' default, 1.19 with MwStFaktorFürVKBerechnung, and 19 with MwStFaktorFürAnzeige. With both
    ''' flags it is (0.19 + 1) * 100 = 119, because the addition runs before the multiplication. Any
    ''' other Art gives 0, or 1 with the sale-price flag.
    ''' </summary>
    Public Function GetMwstFaktor(Art As String, Optional MwStFaktorFürVKBerechnung As Boolean = False, Optional MwStFaktorFürAnzeige As Boolean = False) As Double
        Dim MwSt As Double
        ' Art is declared As String, so TypeName returns "String" here and the string cases decide
        ' the result.
        If TypeName(Art) = "String" Then


            Select Case Art
                Case "voll", "1"
                    ' Turning the Double into text can produce a decimal comma, for example "7,5"
                    ' under a German culture. Val only accepts a dot, so without the Replace it
                    ' would stop at the comma and read 7 instead of 7.5.
                    MwSt = (Val(Replace(Artikel_MwstSatz_Voll, ",", ".")) / 100)
                Case "halb", "2"
                    MwSt = (Val(Replace(Artikel_MwstSatz_Halb, ",", ".")) / 100)
                Case Else

            End Select
        Else

            Select Case Art
                Case eMwsSatz.Voll
                    MwSt = (Val(Replace(Artikel_MwstSatz_Voll, ",", ".")) / 100)
                Case eMwsSatz.Halb
                    MwSt = (Val(Replace(Artikel_MwstSatz_Halb, ",", ".")) / 100)

            End Select
        End If

        If MwStFaktorFürVKBerechnung Then MwSt = MwSt + 1
        If MwStFaktorFürAnzeige Then MwSt = MwSt * 100
        Return MwSt

    End Function


#End Region


    Public Function GetPersonalCollection(Optional Name1Verwenden As Boolean = False) As Collection
        Dim Ret As New Collection
        Dim DT As DataTable
        If Name1Verwenden Then
            ' The first row is a placeholder with Nummer 0. ORDER BY applies to the whole UNION.
            ' Sorting by Nummer keeps the placeholder ahead of the positive address numbers, while
            ' sorting by name places it alphabetically among the staff. Only addresses with
            ' Gruppe=4 are listed.
            DT = SqlConnector.GetData("Select 0 as Nummer,'Bitte wählen' as Suchname Union All Select Nummer, Name1 as Suchname From Adressen Where Gruppe=4 order By Suchname")
        Else
            DT = SqlConnector.GetData("Select 0 as Nummer,'Bitte wählen' as Suchname Union All Select Nummer, Suchname From Adressen Where Gruppe=4 order By Nummer")
        End If

        For Each DR As DataRow In DT.Rows
            Dim S As New Personal_Struct_cbo

            ' Nummer comes straight from the row without a null check. Suchname, however, becomes
            ' "" when it is null.
            S.Nummer = DR("Nummer")
            S.SuchName = UtilString.NZ(DR("Suchname"), "")
            Ret.Add(S)
        Next
        Return Ret


    End Function

#Region "Interface bestell Vordergrund"
#End Region

    ''' <summary>
    ''' Every new instance reads all settings again from the registry and the database.
    ''' </summary>
    Public Sub New()
        VorgebenLesen()
    End Sub

#Region "Namespace Class"




#End Region

#Region "INotifyPropertyChanged"
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Only setters that call this method notify bindings. Properties whose setter does not call it
    ''' are not refreshed in bound views when they change.
    ''' </summary>
    Friend Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub
#End Region

End Class
