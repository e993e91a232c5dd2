' Caches settings for the article procedures on top of clsVorgaben. The constructor hands the
' connection to the base class, takes the registration object from
' Variables.GlobalVar.LiBraSRegistierung and calls Reload. Reload reads each setting through
' VorgabeStr, VorgabeBool or VorgabeInt with a key and a default value, and stores it in a private
' field. The public functions only return those cached fields, so changed stored settings are seen
' only after Reload runs again. A few getters derive their result instead of returning a field as
' is: the three product-group mode checks compare one stored code, ISBN_mitStrichen inverts its
' stored flag, and VK_kalkulieren is fixed.
Imports Quatero.Basis
Imports Quatero.Basis.Vorgaben

Public Class System_GlobaleVariablen
    Inherits clsVorgaben

#Region "Vorgaben"

#Region "Vorgaben allgemein"

    ''' <summary>
    ''' Reload falls back to "EUR" for each of the three currency settings.
    ''' </summary>
    Private m_Hauswährung As String
    Private m_Druckwährung As String
    Private m_Kassenwährung As String

#End Region

#Region "Vorgaben Bestellung"

    Private m_DefaultSuchKey As Integer
    ''' <summary>
    ''' Loaded in Reload from the IndexFeld_EAN key, with "ISBN" as default.
    ''' </summary>
    Private m_IndexEAN As String
    Private m_AbholscheinFürJedenArtikel As Boolean
    Private m_EigeneArtikelNrAnzeigen As Boolean
    Private m_EigeneArtikelNrEindeutig As Boolean
    Private m_SerienNrVerarbeitung As Boolean
    Private m_MatchcodeNeuAufbauen As Boolean
    ''' <summary>
    ''' Loaded from the TzMatchcode key, with ";" as default.
    ''' </summary>
    Private m_TrennzeichenMatchcode As String
    ''' <summary>
    ''' Holds a mode code: 0 own groups, 3 three-digit KNO/Bratavan groups, 13 assigned three-digit
    ''' groups. Any other value makes all three mode functions below return False.
    ''' </summary>
    Private m_WelcheWarengruppenVerarbeitung As Short '' von Boolean auf income integer wegen des kombinierten falls Bestellung von KNO-Bratavan und als normaler Lieferant 1.10.2014
    Private m_WarGrMitIndexZuweisung As Boolean
    ''' <summary>
    ''' DefaultWarenGruppe defaults to an empty string, while the flag below, read from the
    ''' DefaultWarGrVerw key, defaults to True.
    ''' </summary>
    Private m_DefaultWarenGruppe As String
    Private m_DefaultWarenGruppeVerwenden As Boolean

    ''' <summary>
    ''' Filled from the same KOEAdressNr key and default 80003 as m_lngAdrNr_KOE, so after Reload
    ''' both fields carry that one setting.
    ''' </summary>
    Private m_KönemannAdrNummer As Integer

#End Region

#Region "Vorgaben EL-Addon"

    ''' <summary>
    ''' Defaults to True when the BundleVerarbeitungAktiv setting gives no other value.
    ''' </summary>
    Private m_BundleVerarbeitungAktiv As Boolean

#End Region

#End Region

#Region "Adressnummern Buchhandel"

    ''' <summary>
    ''' Supplier address numbers read in Reload. Keys without a stored value fall back to 80000, 0,
    ''' 80001, 80003, 0, 80002 and 80005, in the order of the fields below.
    ''' </summary>
    Private m_lngAdrNr_Bratavan As Integer
    Private m_lngAdrNr_SchulbuchLieferant As Integer
    Private m_lngAdrNr_KNO As Integer
    Private m_lngAdrNr_KOE As Integer
    Private m_lngAdrNr_Büchergilde As Integer
    Private m_lngAdrNr_Umbreit As Integer
    Private m_lngAdrNr_Asaph As Integer
#End Region

#Region "Lesende Funktionen: Vorgaben Bestellung"

    ''' <summary>
    ''' The address getters return Long while the fields are Integer; the widening conversion keeps
    ''' every value unchanged.
    ''' </summary>
    Public Function ASAPH_AdressNr() As Long
        ASAPH_AdressNr = m_lngAdrNr_Asaph
    End Function
    Public Function Bratavan_AdressNr() As Long
        Bratavan_AdressNr = m_lngAdrNr_Bratavan
    End Function

    Public Function SchulbuchLieferant_AdressNr() As Long
        SchulbuchLieferant_AdressNr = m_lngAdrNr_SchulbuchLieferant
    End Function

    Public Function KNO_AdressNr() As Long
        KNO_AdressNr = m_lngAdrNr_KNO
    End Function

    Public Function KOE_AdressNr() As Long
        KOE_AdressNr = m_lngAdrNr_KOE
    End Function

    Public Function Büchergilde_AdressNr() As Long
        Büchergilde_AdressNr = m_lngAdrNr_Büchergilde
    End Function

    Public Function Umbreit_AdressNr() As Long
        Umbreit_AdressNr = m_lngAdrNr_Umbreit
    End Function

#End Region

#Region "Lesende Funktionen: Vorgaben EL-Addon"

    Public Function BundleVerarbeitungAktiv() As Boolean
        BundleVerarbeitungAktiv = m_BundleVerarbeitungAktiv
    End Function

#End Region

    ''' <summary>
    ''' Defaults after Reload: both publisher flags are False, and the ISBN flag is False because
    ''' its stored key is inverted.
    ''' </summary>
    Private m_ISBN_mitStrichen As Boolean
    Private m_blnVerlagsZusammenschlussVerwenden As Boolean
    Private m_blnVerlagsPräfixeEintragen As Boolean

    ''' <summary>
    ''' Set in the constructor from the shared registration object and replaceable afterwards
    ''' through the Registrierung property.
    ''' </summary>
    Private m_objRegistrierung As Registrierung
    Public Property Registrierung() As Registrierung
        Get
            Registrierung = m_objRegistrierung
        End Get
        Set(ByVal value As Registrierung)
            m_objRegistrierung = value
        End Set
    End Property

    Public Function VerlagsZusammenschlussVerwenden() As Boolean
        Return m_blnVerlagsZusammenschlussVerwenden
    End Function

    Public Function VerlagsPräfixeEintragen() As Boolean
        Return m_blnVerlagsPräfixeEintragen
    End Function

    Public Function EigeneArtikelNrEindeutig() As Boolean
        EigeneArtikelNrEindeutig = m_EigeneArtikelNrEindeutig
    End Function

    Public Function SerienNrVerarbeitung() As Boolean
        SerienNrVerarbeitung = m_SerienNrVerarbeitung
    End Function

    Public Function Artikel_TrennzeichenMatchcode() As String
        Return m_TrennzeichenMatchcode
    End Function

    Public Function Artikel_MatchcodeNeuAufbauen() As Boolean
        Artikel_MatchcodeNeuAufbauen = m_MatchcodeNeuAufbauen
    End Function

    ''' <summary>
    ''' All three mode checks compare the same stored code, so at most one of them is True. With no
    ''' stored code, the default 0 makes Eigen_WarenGruppen True; a stored 13 makes only the
    ''' _zugeordnet check True.
    ''' </summary>
    Public Function KNO_Bratavan_WarenGruppen_3stellig() As Boolean
        KNO_Bratavan_WarenGruppen_3stellig = (m_WelcheWarengruppenVerarbeitung = 3)
    End Function

    Public Function KNO_Bratavan_WarenGruppen_3stellig_zugeordnet() As Boolean
        KNO_Bratavan_WarenGruppen_3stellig_zugeordnet = (m_WelcheWarengruppenVerarbeitung = 13)
    End Function

    Public Function Eigen_WarenGruppen() As Boolean
        Eigen_WarenGruppen = (m_WelcheWarengruppenVerarbeitung = 0)
    End Function

    Public Function WarGrMitIndexZuweisung() As Boolean
        WarGrMitIndexZuweisung = m_WarGrMitIndexZuweisung
    End Function

    Public Function GetDefaultWarenGruppe() As String
        GetDefaultWarenGruppe = m_DefaultWarenGruppe
    End Function

    Public Function GetDefaultWarenGruppeVerwenden() As Boolean
        GetDefaultWarenGruppeVerwenden = m_DefaultWarenGruppeVerwenden
    End Function

    ''' <summary>
    ''' Inverted on load. A stored Artikel_ISBNOhneStricheSpeichern of True, or the default True
    ''' when nothing is stored, gives False here; only a stored False gives True.
    ''' </summary>
    Public Function ISBN_mitStrichen() As Boolean
        ISBN_mitStrichen = m_ISBN_mitStrichen
    End Function

#Region "Lesende Funktionen: Vorgaben Bestellung"

    Public Function AbholscheinFürJedenArtikel() As Boolean
        AbholscheinFürJedenArtikel = m_AbholscheinFürJedenArtikel
    End Function

    Public Function EigeneArtikelNrAnzeigen() As Boolean
        EigeneArtikelNrAnzeigen = m_EigeneArtikelNrAnzeigen
    End Function

#End Region

    Public Function GetKassenwährung() As String
        GetKassenwährung = m_Kassenwährung
    End Function

    Public Function GetHauswährung() As String
        GetHauswährung = m_Hauswährung
    End Function

    Public Function GetDruckwährung() As String
        GetDruckwährung = m_Druckwährung
    End Function

    ''' <summary>
    ''' Returns False regardless of any stored setting.
    ''' </summary>
    Public Function VK_kalkulieren() As Boolean
        VK_kalkulieren = False
    End Function

    ''' <summary>
    ''' MyBase.New must be the first statement of a VB constructor, so the base class receives the
    ''' connection before Reload reads any setting.
    ''' </summary>
    Public Sub New(ByVal MyConn As SqlClient.SqlConnection)
        MyBase.New(MyConn)

        m_objRegistrierung = Variables.GlobalVar.LiBraSRegistierung

        Reload()
    End Sub

    ''' <summary>
    ''' Overwrites the cached fields from the stored settings on every call, so a long-lived
    ''' instance can be refreshed without being rebuilt.
    ''' </summary>
    Public Sub Reload()
        m_Hauswährung = VorgabeStr.GetVorgabewert("Hauswährung", _
                                         "EUR")
        m_Druckwährung = VorgabeStr.GetVorgabewert("Druckwährung", _
                                          "EUR")
        m_Kassenwährung = VorgabeStr.GetVorgabewert("Kassenwährung", _
                                          "EUR")
        m_IndexEAN = VorgabeStr.GetVorgabewert("IndexFeld_EAN", _
                                               "ISBN")
        m_AbholscheinFürJedenArtikel = VorgabeBool.GetVorgabewert("AbholscheinFürJedenArtikel", _
                                                                  True)
        m_EigeneArtikelNrAnzeigen = VorgabeBool.GetVorgabewert("EigeneArtikelNrAnzeigen", _
                                                               True)
        m_EigeneArtikelNrEindeutig = VorgabeBool.GetVorgabewert("EigeneArtikelNrEindeutig", _
                                                                False)
        m_SerienNrVerarbeitung = VorgabeBool.GetVorgabewert("SerienNrVerarbeitung", _
                                                            False)

        m_TrennzeichenMatchcode = VorgabeStr.GetVorgabewert("TzMatchcode", _
                                                            ";")

        m_MatchcodeNeuAufbauen = VorgabeBool.GetVorgabewert("Artikel_MatchcodeNeu", _
                                                            False)
        ' The integer code is stored in a Short field, so a stored value outside the Short range
        ' would fail the implicit narrowing conversion.
        m_WelcheWarengruppenVerarbeitung = VorgabeInt.GetVorgabewert("KNO_Bratavan_Warengruppen", _
                                                                    0) ''  Bestimmung von KNO und Bratavan als wer oder beide
        m_WarGrMitIndexZuweisung = VorgabeBool.GetVorgabewert("WarenGruppenZuweisungMitIndex", _
                                                              False)
        m_DefaultWarenGruppe = VorgabeStr.GetVorgabewert("DefaultWarenGruppe", _
                                                         "")
        m_DefaultWarenGruppeVerwenden = VorgabeBool.GetVorgabewert("DefaultWarGrVerw", _
                                                                   True)

        m_KönemannAdrNummer = VorgabeInt.GetVorgabewert("KOEAdressNr", 80003)

        '' WICHTIG: innerhalb des Stores beachten, Bratavan = etwas schneller als halbe SQl Anfrage
        m_lngAdrNr_Bratavan = VorgabeInt.GetVorgabewert("BratavanAdressNr", 80000)
        m_lngAdrNr_SchulbuchLieferant = VorgabeInt.GetVorgabewert("SchulbuchAdressNr", 0)
        m_lngAdrNr_KNO = VorgabeInt.GetVorgabewert("KNOAdressNr", 80001)
        m_lngAdrNr_KOE = VorgabeInt.GetVorgabewert("KOEAdressNr", 80003)
        m_lngAdrNr_Büchergilde = VorgabeInt.GetVorgabewert("BüchergildeAdressNr", 0)
        m_lngAdrNr_Umbreit = VorgabeInt.GetVorgabewert("UmbreitAdressNr", 80002)
        m_lngAdrNr_Asaph = VorgabeInt.GetVorgabewert("ASAPHAdressNr", 80005)

        m_ISBN_mitStrichen = Not VorgabeBool.GetVorgabewert("Artikel_ISBNOhneStricheSpeichern", _
                                                            True)

        m_blnVerlagsZusammenschlussVerwenden = VorgabeBool.GetVorgabewert("VerlagsZusammenschlussVerwenden", _
                                                                          False)
        m_blnVerlagsPräfixeEintragen = VorgabeBool.GetVorgabewert("VerlagsPräfixeEintragen", _
                                                                  False)

        m_BundleVerarbeitungAktiv = VorgabeBool.GetVorgabewert("BundleVerarbeitungAktiv", _
                                                               True)
    End Sub
End Class
