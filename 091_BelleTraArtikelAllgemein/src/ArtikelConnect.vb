' Provides the settings, price calculation and article data access that the article screens share.
' GlobalVar reads the stored defaults and registry values once and keeps them for the rest of the
' process, together with an online search object. PriceInfo takes an article, a quantity and
' optionally a customer, and does all of its database reads once in its constructor through
' calculate; its properties then only combine the stored values. RabattInfo reports which discount
' PriceInfo chose. ArtikelConnect holds the shared SqlConnector that every query here uses, plus
' article search, numbering and deletion; its search may fall back to GlobalVar.OnlineSuche.
Imports Quatero.Basis
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datentypen
Imports System.Data.SqlClient
''' <summary>
''' Settings are read once: the first read of any shared property goes through Vars, which builds
''' the single instance and runs init, so later changes to the stored defaults or registry are not
''' seen while the process runs.
''' </summary>
Public Class GlobalVar

#Region "Variablen"
    ''' <summary>
    ''' The single cached instance; it stays Nothing until the first property read.
    ''' </summary>
    Private Shared m_GlobalVar As GlobalVar
    Private m_ProgID As String = ""

    Private m_KönemannKunde As Boolean
    Private m_SofortAnfrage_BratavanAktiv As Boolean
    Private m_SofortAnfrage_UmbreitAktiv As Boolean
    Private m_SofortAnfrage_KNVAktiv As Boolean
    Private m_LagerbuchungLogAktiv As Boolean
    Private m_Filialmodul_MitZentralerBuchung As Boolean
    Private m_Filialmodul_EigeneFilialNummer As Integer
    Private m_LiBraS_FilialKdNr As Integer
    Private m_KundenKartenNummerPrefix As String
    Private m_Bonussystem_U_Kasse As Boolean
    Private m_Bonussystem_U_Rechnung As Boolean
    Private m_BonussystemOnline As Boolean
    Private m_Artikel_WarEingang_NurMitMAKürzel As Boolean
    Private m_VKKalkulieren As Boolean
    Private m_Mwst_Voll As Double
    Private m_Mwst_Halb As Double
    ''' <summary>
    ''' Built and configured in init and disposed by closeForm when the process exits.
    ''' </summary>
    Private m_OnlineSuche As LiBraSBiblio.clsCDBib
    Private m_KNVOnlineBibNeueWarengruppe As Boolean
    Private m_Baum_OhneVorgangsSummen As Boolean = False
    Private m_AboRgAuchBeiDirektLieferung As Boolean = False
#End Region

#Region "Eigenschaften"
    Public Shared ReadOnly Property ProgID As String
        Get
            Return Vars.m_ProgID
        End Get
    End Property
    ''' <summary>
    ''' Lazy creation: the first caller triggers init, which also sets up the online search object,
    ''' so even the first read of a simple flag does that work.
    ''' </summary>
    Private Shared ReadOnly Property Vars As GlobalVar
        Get
            If m_GlobalVar Is Nothing Then m_GlobalVar = New GlobalVar
            Return m_GlobalVar
        End Get
    End Property
    ''' <summary>
    ''' Private, so the only instance is the one Vars creates.
    ''' </summary>
    Private Sub New()
        init()
    End Sub

    Public Shared ReadOnly Property KönemannKunde As Boolean
        Get
            Return Vars.m_KönemannKunde
        End Get
    End Property
    Public Shared ReadOnly Property SofortAnfrage_BratavanAktiv As Boolean
        Get
            Return Vars.m_SofortAnfrage_BratavanAktiv
        End Get
    End Property
    Public Shared ReadOnly Property SofortAnfrage_UmbreitAktiv As Boolean
        Get
            Return Vars.m_SofortAnfrage_UmbreitAktiv
        End Get
    End Property
    Public Shared ReadOnly Property SofortAnfrage_KNVAktiv As Boolean
        Get
            Return Vars.m_SofortAnfrage_KNVAktiv
        End Get
    End Property
    Public Shared ReadOnly Property LagerbuchungLogAktiv As Boolean
        Get
            Return Vars.m_LagerbuchungLogAktiv
        End Get
    End Property
    Public Shared ReadOnly Property Filialmodul_MitZentralerBuchung As Boolean
        Get
            Return Vars.m_Filialmodul_MitZentralerBuchung
        End Get
    End Property
    Public Shared ReadOnly Property Filialmodul_EigeneFilialNummer As Integer
        Get
            Return Vars.m_Filialmodul_EigeneFilialNummer
        End Get
    End Property
    Public Shared ReadOnly Property LiBraS_FilialKdNr As Integer
        Get
            Return Vars.m_LiBraS_FilialKdNr
        End Get
    End Property
    Public Shared ReadOnly Property KundenKartenNummerPrefix As String
        Get
            Return Vars.m_KundenKartenNummerPrefix
        End Get
    End Property
    Public Shared ReadOnly Property Bonussystem_U_Kasse As Boolean
        Get
            Return Vars.m_Bonussystem_U_Kasse
        End Get
    End Property
    Public Shared ReadOnly Property Bonussystem_U_Rechnung As Boolean
        Get
            Return Vars.m_Bonussystem_U_Rechnung
        End Get
    End Property
    ''' <summary>
    ''' The inverse of the stored default Kundenkarte_offline_V, so it is true unless offline mode
    ''' is set.
    ''' </summary>
    Public Shared ReadOnly Property BonusPunkteOnline As Boolean
        Get
            Return Vars.m_BonussystemOnline
        End Get
    End Property
    Public Shared ReadOnly Property Artikel_WarEingang_NurMitMAKürzel As Boolean
        Get
            Return Vars.m_Artikel_WarEingang_NurMitMAKürzel
        End Get
    End Property
    Public Shared ReadOnly Property VKKalkulieren As Boolean
        Get
            Return Vars.m_VKKalkulieren
        End Get
    End Property
    ''' <summary>
    ''' Held as a fraction: the default 19 becomes 0.19, so callers multiply by it directly.
    ''' </summary>
    Public Shared ReadOnly Property Mwst_Voll As Double
        Get
            Return Vars.m_Mwst_Voll
        End Get
    End Property
    Public Shared ReadOnly Property Mwst_halb As Double
        Get
            Return Vars.m_Mwst_Halb
        End Get
    End Property
    Public Shared ReadOnly Property OnlineSuche As LiBraSBiblio.clsCDBib
        Get
            Return Vars.m_OnlineSuche
        End Get
    End Property
    ''' <summary>
    ''' Reads from the shared instance through Vars, not from the instance it is called on.
    ''' </summary>
    Public ReadOnly Property KNVOnlineBibNeueWarengruppe As Boolean
        Get
            Return Vars.m_KNVOnlineBibNeueWarengruppe
        End Get
    End Property
    Public Shared ReadOnly Property Baum_OhneVorgangsSummen As Boolean
        Get
            Return Vars.m_Baum_OhneVorgangsSummen
        End Get
    End Property
    Public Shared ReadOnly Property AboRgAuchBeiDirektLieferung As Boolean
        Get
            Return Vars.m_AboRgAuchBeiDirektLieferung
        End Get
    End Property

#End Region

#Region "Initialisierung"
    ''' <summary>
    ''' Each setting comes from the stored defaults with the fallback given here, or from the
    ''' registry section Artikel. ProgID has to be read before the online search object is
    ''' configured, because that object receives it.
    ''' </summary>
    Private Sub init()
        m_Baum_OhneVorgangsSummen = VorgabeBool.GetVorgabewert("Baum_OhneVorgangsSummen", False)
        m_ProgID = RegistryStr.GetSetting(RegistrySection.Artikel, "ProgID")
        m_SofortAnfrage_KNVAktiv = VorgabeBool.GetVorgabewert("Sofortanfrage_KNV", False)
        m_SofortAnfrage_BratavanAktiv = VorgabeBool.GetVorgabewert("Sofortanfrage_Bratavan", False)
        m_SofortAnfrage_UmbreitAktiv = VorgabeBool.GetVorgabewert("Sofortanfrage_Umbreit", False)
        m_KönemannKunde = Belletra.Basis.Variables.GlobalVar.LiBraSRegistierung.KönemannKunde
        m_Filialmodul_MitZentralerBuchung = VorgabeBool.GetVorgabewert("FILIALMOD_ZFBV", False)
        ' The stock booking log defaults to on, while the other switches here default to off.
        m_LagerbuchungLogAktiv = VorgabeBool.GetVorgabewert("SysArtikelLagerBuchLog", True)
        m_Filialmodul_EigeneFilialNummer = VorgabeInt.GetVorgabewert("FILIALMOD_FilialNr", 0)
        m_LiBraS_FilialKdNr = VorgabeInt.GetVorgabewert("LiBraS_FilialKdNr", 0)
        m_KundenKartenNummerPrefix = VorgabeStr.GetVorgabewert("KundenKartenNummerPrefix", "#")
        m_Bonussystem_U_Kasse = VorgabeBool.GetVorgabewert("Kundenkarte_U_Kasse", False)
        m_Bonussystem_U_Rechnung = VorgabeBool.GetVorgabewert("Kundenkarte_U_Rechnung", False)
        ' The stored value is negated, so a missing default means online mode.
        m_BonussystemOnline = Not VorgabeBool.GetVorgabewert("Kundenkarte_offline_V", False)
        m_Artikel_WarEingang_NurMitMAKürzel = VorgabeBool.GetVorgabewert("Artikel_WarEingang_NurMitMAKürzel", False)
        ' Percent values become fractions: 19 gives 0.19 and 7 gives 0.07.
        m_Mwst_Voll = VorgabeDouble.GetVorgabewert("MwSt_voll", 19.0#) / 100
        m_Mwst_Halb = VorgabeDouble.GetVorgabewert("MwSt_halb", 7.0#) / 100
        m_VKKalkulieren = Belletra.Basis.Variables.GlobalVar.LiBraSRegistierung.VKKalkulieren
        m_AboRgAuchBeiDirektLieferung = VorgabeBool.GetVorgabewert("AboRgAuchBeiDirektLieferung", False)
        ' Read from the registry with a default of True and handed to the online search object as
        ' its product group system.
        m_KNVOnlineBibNeueWarengruppe = RegistryBool.GetSetting(RegistrySection.Artikel, "KNV_NeueWarengruppe", True)

        ' ProgID, the picture path and the product group system are all set before Init is called
        ' with the company registry key. The ProcessExit handler added last disposes this object
        ' when the process ends.
        m_OnlineSuche = New LiBraSBiblio.clsCDBib(False)
        m_OnlineSuche.ProgID = m_ProgID
        m_OnlineSuche.SetPicturePath(getCoverDirectory)
        m_OnlineSuche.SetWarengruppenSystemKNV(m_KNVOnlineBibNeueWarengruppe)
        m_OnlineSuche.Init(RegistryStr.RegistryFirma)
        AddHandler AppDomain.CurrentDomain.ProcessExit, AddressOf closeForm
    End Sub
    ''' <summary>
    ''' Returns the Bilder subfolder of the data path and creates it if it is missing. Returns an
    ''' empty string when no program path or data path is known. Because DatenPfad is joined
    ''' directly to "Bilder\", it must already end with a path separator.
    ''' </summary>
    Private Function getCoverDirectory() As String
        If App.ProgPfad Is Nothing Then Return ""
        If UtilString.IsStringLeer(App.ProgPfad.DatenPfad) Then Return ""

        If Not System.IO.Directory.Exists(App.ProgPfad.DatenPfad + "Bilder\") Then System.IO.Directory.CreateDirectory(App.ProgPfad.DatenPfad + "Bilder\")

        Return App.ProgPfad.DatenPfad + "Bilder\"
    End Function
    ''' <summary>
    ''' Called only through the ProcessExit handler that init registers.
    ''' </summary>
    Private Sub closeForm()
        m_OnlineSuche.Dispose()
    End Sub
#End Region

End Class
''' <summary>
''' Works out the sale price, discounts, VAT parts and margin for one article and one quantity.
''' Customer data counts only when a customer number above 0 is given. All queries run once in the
''' constructor, so an instance reflects the prices at construction time.
''' </summary>
Public Class PriceInfo

#Region "Private Variablen"

    'Daten Input
    Private m_Menge As Double
    Private m_KundenNummer As Integer
    Private m_VE_EAN As String
    Private m_VE_Row As Belletra.Basis.tblArtikel_EAN.Artikel_EANRow
    Private m_Artikel As ArtikelBase
    Private m_StandardVorgabeRabatt As Double = 0.0
    Private m_KundenrabattIgnorieren As Boolean = False
    Private m_VolleMwstExtraRabattBerücksichtigen As Boolean
    Private m_VolleMwstExtraRabattValue As Double
    ''' <summary>
    ''' -999999 means there is no ISSN price. VK uses this field only when the value differs from
    ''' it.
    ''' </summary>
    Private m_ISSNPreis As Double = -999999
    ''' <summary>
    ''' Filled by LoadBundleDaten with one entry per bundle position and searched by
    ''' GetBundleRabattInfo.
    ''' </summary>
    Private m_lstBundleDaten As New List(Of BundleRabattInfo)()

    'Eingebaute Rabatte
    Private m_EK_Netto_Rabattiert As Double
    ''' <summary>
    ''' After calculate, every discount field holds a fraction, for example 0.05 for five percent.
    ''' </summary>
    Private m_Staffelrabatt As Double
    Private m_VK_Preisgruppe_Alles As Double
    Private m_VK_Preisgruppe_Rechnung As Double
    Private m_VK_Lieferant As Double

    'Kundenrabatte
    Private m_StaffelRabatt_Kunde As Double
    Private _Standardrabatt_Kunde As Double
    Private m_AktionsPreis As Double

#End Region

#Region "public Properties"
    ReadOnly Property ArtikelRef As ArtikelBase
        Get
            Return m_Artikel
        End Get
    End Property
    ReadOnly Property isAboArtikel As Boolean
        Get
            ' Returns False when no article was set; init stops early when it is given Nothing.
            If m_Artikel Is Nothing Then Return False Else Return m_Artikel.isAboArtikel
        End Get
    End Property
    ReadOnly Property Param_VolleMwstExtraRabattBerücksichtigen As Boolean
        Get
            Return Me.m_VolleMwstExtraRabattBerücksichtigen
        End Get
    End Property
    ReadOnly Property Param_KundenrabattIgnorieren As Boolean
        Get
            Return Me.m_KundenrabattIgnorieren
        End Get
    End Property
    ReadOnly Property Param_KundenNummer As Integer
        Get
            Return Me.m_KundenNummer
        End Get
    End Property
    ReadOnly Property Param_Menge As Double
        Get
            Return Me.m_Menge
        End Get
    End Property
    ReadOnly Property Param_StandardVorgabeRabatt As Double
        Get
            Return Me.m_StandardVorgabeRabatt
        End Get
    End Property

    ''' <summary>
    ''' Takes the first positive price in the listed order. A VE row that calculate keeps supplies
    ''' VE_VK even when that value is 0.
    ''' </summary>
    ReadOnly Property VK As Double
        Get
            'Preishierarchie - VK
            '1. VK_Preisgruppe_Alles
            '2. VK_Lieferant
            '3. Sonderpreis
            '4. VE-VK
            '5. ISSN Preis
            '6. VK

            Dim iRet As Double

            If Me.m_VK_Preisgruppe_Alles > 0.0 Then
                iRet = Me.m_VK_Preisgruppe_Alles
            ElseIf Me.m_VK_Lieferant > 0.0 Then
                iRet = Me.m_VK_Lieferant
            ElseIf Me.m_AktionsPreis > 0.0 Then
                iRet = Me.m_AktionsPreis
            ElseIf Not m_VE_Row Is Nothing Then
                iRet = Me.m_VE_Row.VE_VK
            Else
                If Me.m_ISSNPreis <> -999999 Then
                    iRet = Me.m_ISSNPreis
                Else
                    iRet = CDbl(Me.m_Artikel.VK)
                End If
            End If

            'Volle Mwst Extra Rabatt
            If iRet > 0.0 AndAlso Me.m_VolleMwstExtraRabattBerücksichtigen AndAlso Me.m_Artikel.Mwst = ArtikelBase.TypMwstArt.voll AndAlso Not UtilDouble.NumLeer(Me.m_VolleMwstExtraRabattValue) Then
                iRet = UtilDouble.SetNachkomma(UtilDouble.NZ(iRet * (1.0 - Me.m_VolleMwstExtraRabattValue / 100.0), 0), 2)
            End If

            Return iRet
        End Get
    End Property
    ReadOnly Property Gesamt As Double
        Get
            ' The undiscounted line total, not rounded: VK 19.40 × Menge 3 = 58.20.
            Return Me.VK * Me.m_Menge
        End Get
    End Property
    ReadOnly Property Gesamt_Rabattiert As Double
        Get
            Return Me.VK_Rabattiert * Me.m_Menge
        End Get
    End Property
    ''' <summary>
    ''' Only the first positive discount in this order is applied, so discounts never add up.
    ''' Example: VK 20.00 with StaffelRabatt_Kunde 0.10 gives 18.00, even if an article
    ''' Staffelrabatt also exists. The result is rounded to two decimals.
    ''' </summary>
    ReadOnly Property VK_Rabattiert As Double
        Get
            'Rabat - Hierarchie
            '1. Staffelrabatt_Kunde
            '2. Staffelrabatt
            '3. Standardrabatt
            '4. Kundenrabatt

            If Me.StaffelRabatt_Kunde > 0.0 Then
                Return System.Math.Round(Me.VK - Me.VK * Me.StaffelRabatt_Kunde, 2)
            ElseIf Me.Staffelrabatt > 0.0 Then
                Return System.Math.Round(Me.VK - Me.VK * Me.Staffelrabatt, 2)
            ElseIf Me.m_StandardVorgabeRabatt > 0.0 Then
                Return System.Math.Round(Me.VK - Me.VK * Me.m_StandardVorgabeRabatt, 2)
            ElseIf Me.Standardrabatt_Kunde > 0.0 Then
                Return System.Math.Round(Me.VK - Me.VK * Me.Standardrabatt_Kunde, 2)
            Else
                Return Me.VK
            End If
        End Get
    End Property
    ''' <summary>
    ''' Follows the same order as VK_Rabattiert so callers can show which rule applied. When
    ''' customer discounts are to be ignored it reports 0 of type StandardVorgabeRabatt, whatever
    ''' the other fields hold.
    ''' </summary>
    ReadOnly Property VerwendeterRabatt As RabattInfo
        Get

            If Me.Param_KundenrabattIgnorieren Then Return New RabattInfo(0.0, RabattInfo.eRabattTyp.StandardVorgabeRabatt)

            If Me.StaffelRabatt_Kunde > 0.0 Then
                Return New RabattInfo(Me.StaffelRabatt_Kunde, RabattInfo.eRabattTyp.Staffelrabatt_Kunde)
            ElseIf Me.Staffelrabatt > 0.0 Then
                Return New RabattInfo(Me.Staffelrabatt, RabattInfo.eRabattTyp.Staffelrabatt)
            ElseIf Me.m_StandardVorgabeRabatt > 0.0 Then
                Return New RabattInfo(Me.m_StandardVorgabeRabatt, RabattInfo.eRabattTyp.StandardVorgabeRabatt)
            ElseIf Me.Standardrabatt_Kunde > 0.0 Then
                Return New RabattInfo(Me.Standardrabatt_Kunde, RabattInfo.eRabattTyp.KundenRabatt)
            Else
                Return New RabattInfo(0.0, RabattInfo.eRabattTyp.StandardVorgabeRabatt)
            End If
        End Get
    End Property
    ReadOnly Property EK_Brutto As Double
        Get
            ' EK_Netto already includes the quantity, so this is a line value, while VK_Netto is a
            ' per-piece value.
            Return Me.EK_Netto * Me.m_Artikel.GetMwStFaktorFürVKBerechnung
        End Get
    End Property
    ReadOnly Property EK_Netto As Double
        Get
            ' Purchase price times quantity: EK 8.00 × 3 = 24.00.
            Return CDbl(Me.m_Artikel.EK) * Me.m_Menge
        End Get
    End Property
    ReadOnly Property VK_Netto As Double
        Get
            ' Removes VAT from the unit price, using the factor the article supplies for VK
            ' calculation.
            Return Me.VK / Me.m_Artikel.GetMwStFaktorFürVKBerechnung
        End Get
    End Property
    ReadOnly Property Mwst As ArtikelBase.TypMwstArt
        Get
            Return Me.m_Artikel.Mwst
        End Get
    End Property
    ReadOnly Property MwstSatz As Double
        Get
            Return Me.m_Artikel.GetMwstFaktor
        End Get
    End Property
    ReadOnly Property MwstFaktor As Double
        Get
            Return Me.m_Artikel.GetMwStFaktorFürVKBerechnung
        End Get
    End Property
    ReadOnly Property MwstSatzText As String
        Get
            ' MwstSatz 0.19 gives "19%"; the number is formatted for the current culture.
            Return (Me.MwstSatz * 100.0).ToString() & "%"
        End Get
    End Property
    ReadOnly Property Spanne As Double
        Get
            ' With VK_Netto 10.00 and EK_Netto 7.00 this gives 0.30. When VK_Netto is 0, the
            ' Double division yields infinity or NaN instead of throwing.
            Return (VK_Netto - EK_Netto) / VK_Netto
        End Get
    End Property
    ReadOnly Property VK_MwstAnteil As Double
        Get
            Return VK - VK_Netto
        End Get
    End Property
    ReadOnly Property EK_MwstAnteil As Double
        Get
            Return EK_Brutto - EK_Netto
        End Get
    End Property
    'LiBraS - Preiseinstellungen
    ReadOnly Property EK_Netto_Rabattiert As Double
        Get
            Return Me.m_EK_Netto_Rabattiert
        End Get
    End Property
    ReadOnly Property Staffelrabatt As Double
        Get
            Return Me.m_Staffelrabatt
        End Get
    End Property

    ReadOnly Property VK_Preisgruppe_Alles As Double
        Get
            Return Me.m_VK_Preisgruppe_Alles
        End Get
    End Property
    ReadOnly Property VK_Preisgruppe_Rechnung As Double
        Get
            Return Me.m_VK_Preisgruppe_Rechnung
        End Get
    End Property
    ReadOnly Property VK_Lieferant As Double
        Get
            Return Me.m_VK_Lieferant
        End Get
    End Property

    'Kundenrabatte (LbS)
    ReadOnly Property StaffelRabatt_Kunde As Double
        Get
            Return Me.m_StaffelRabatt_Kunde
        End Get
    End Property
    ReadOnly Property Standardrabatt_Kunde As Double
        Get
            Return Me._Standardrabatt_Kunde
        End Get
    End Property
    ReadOnly Property AktionsPreis As Double
        Get
            Return m_AktionsPreis
        End Get
    End Property
#End Region

#Region "Ctor"
    'Ctor. d.NP System
    Public Sub New(ByVal Artikel As ArtikelBase, ByVal Menge As Double, ByVal VolleMwstExtraRabattBerücksichtigen As Boolean)
        ' Uses customer number 0, so getStaffelrabatt_Kunde looks up no customer discount.
        init(Artikel, Menge, 0, -999999, "", 0.0, False, VolleMwstExtraRabattBerücksichtigen)
    End Sub
    Public Sub New(ByVal Artikel As ArtikelBase, ByVal Menge As Double, ByVal StandardVorgabeRabatt As Double, ByVal VolleMwstExtraRabattBerücksichtigen As Boolean)
        init(Artikel, Menge, 0, -999999, "", StandardVorgabeRabatt, False, VolleMwstExtraRabattBerücksichtigen)
    End Sub
    'Ctor. LiBraS Kunde - KundenNummer
    Public Sub New(ByVal Artikel As ArtikelBase, ByVal Menge As Double, ByVal KundenNummer As Integer, ByVal StandardVorgabeRabatt As Double, ByVal KundenRabattIgnorieren As Boolean, ByVal VolleMwstExtraRabattBerücksichtigen As Boolean)
        init(Artikel, Menge, KundenNummer, -999999, "", StandardVorgabeRabatt, KundenRabattIgnorieren, VolleMwstExtraRabattBerücksichtigen)
    End Sub
    'Ctor. LiBraS Kunde - KundenNummer - ISSNPreis
    Public Sub New(ByVal Artikel As ArtikelBase, ByVal Menge As Double, ByVal KundenNummer As Integer, ByVal ISSNPreis As Double, ByVal StandardVorgabeRabatt As Double, ByVal KundenRabattIgnorieren As Boolean, ByVal VolleMwstExtraRabattBerücksichtigen As Boolean)
        init(Artikel, Menge, KundenNummer, ISSNPreis, "", StandardVorgabeRabatt, KundenRabattIgnorieren, VolleMwstExtraRabattBerücksichtigen)
    End Sub
    ''' <summary>
    ''' Stops without calculating when Artikel is Nothing, which leaves every value at 0. A
    ''' StandardVorgabeRabatt above 1 is read as a percent, so 10 becomes 0.10. Values up to 1 are
    ''' kept as fractions.
    ''' </summary>
    Private Sub init(ByVal Artikel As ArtikelBase, ByVal Menge As Double, ByVal Kundennummer As Integer, Optional ByVal ISSNPreis As Double = -999999, Optional ByVal VE_EAN As String = "", Optional ByVal StandardVorgabeRabatt As Double = 0.0, Optional ByVal KundenRabattIgnorieren As Boolean = False, Optional ByVal VolleMwstExtraRabattBerücksichtigen As Boolean = False)
        If Artikel Is Nothing Then
            Exit Sub
        End If

        'Daten Input
        Me.m_StandardVorgabeRabatt = StandardVorgabeRabatt
        If m_StandardVorgabeRabatt > 1 Then
            Me.m_StandardVorgabeRabatt = Me.m_StandardVorgabeRabatt / 100
        End If
        Me.m_KundenrabattIgnorieren = KundenRabattIgnorieren
        Me.m_Menge = Menge
        Me.m_KundenNummer = Kundennummer
        Me.m_VolleMwstExtraRabattBerücksichtigen = VolleMwstExtraRabattBerücksichtigen
        If Me.m_VolleMwstExtraRabattBerücksichtigen Then
            ' The percentage is read from the stored default only when it was requested; otherwise
            ' it is 0, so VK skips the extra discount.
            Me.m_VolleMwstExtraRabattValue = Vorgaben.VorgabeDouble.GetVorgabewert("Kasse_RabattAufArtikel_VolleMwSt", 0.0)
        Else
            Me.m_VolleMwstExtraRabattValue = 0.0
        End If
        Me.m_VE_EAN = VE_EAN
        ' The article is re-read if its data is not loaded yet, because calculate needs its ident,
        ' EK, VK and flags.
        If Not Artikel.DatenGelesen Then Artikel.Nachlesen(False)
        Me.m_Artikel = Artikel

        If ISSNPreis <> -999999 Then Me.m_ISSNPreis = ISSNPreis

        ' Must run last, once every input above is stored.
        calculate()

    End Sub

    'Ctor. d.NP System
    Public Sub New(ByVal Artikelident As Long, ByVal Menge As Double, ByVal StandardVorgabeRabatt As Double, ByVal VolleMwstExtraRabattBerücksichtigen As Boolean)
        ' Builds the article from its ident and hands it to init, which loads its data if it has
        ' not been read yet.
        Dim objArtikel As New ArtikelBase(Artikelident, EingrenzungSuche.Keine, "")
        init(objArtikel, Menge, 0, -999999, "", StandardVorgabeRabatt, False, VolleMwstExtraRabattBerücksichtigen)
    End Sub
    'Ctor. LiBraS Kunde - KundenNummer
    Public Sub New(ByVal Artikelident As Long, ByVal Menge As Double, ByVal KundenNummer As Integer, ByVal StandardVorgabeRabatt As Double, ByVal KundenRabattIgnorieren As Boolean, ByVal VolleMwstExtraRabattBerücksichtigen As Boolean)
        Dim objArtikel As New ArtikelBase(Artikelident, EingrenzungSuche.Keine, "")
        init(objArtikel, Menge, KundenNummer, -999999, "", StandardVorgabeRabatt, KundenRabattIgnorieren, VolleMwstExtraRabattBerücksichtigen)
    End Sub
#End Region

#Region "Private Functions"

    ''' <summary>
    ''' Runs once from init. The article Staffelrabatt comes first because m_EK_Netto_Rabattiert
    ''' uses it. Customer discounts follow, then are cleared again for articles that cannot be
    ''' discounted. The special price, customer prices and VE row come next. Bundle data comes last
    ''' because each entry uses VerwendeterRabatt.
    ''' </summary>
    Private Sub calculate()
        'Rabathierarchie
        '1. Staffelrabatt Kunde
        '2. Staffelrabatt
        '3. Standardrabatt Kunde

        Me.m_Staffelrabatt = getStaffelrabatt() 'aus Artikel-Staffelrabatte
        If Not Me.Param_KundenrabattIgnorieren Then
            Dim r As Adressen.Allgemein.AdrConnect.KundeRabatt_Result = getStaffelrabatt_Kunde() '- Kundennummer erforderlich
            ' Only one of the two customer fields is set, depending on the result type. The
            ' percent is divided by 100 and then rescaled: Rabatt 10 gives 0.10 and stays, while
            ' Rabatt 0.5 gives 0.005, which is below 0.01 and is multiplied back to 0.5.
            If r.RabattTyp = Adressen.Allgemein.AdrConnect.KundeRabatt_Result.eKundeRabattTyp.GlobalerStaffelrabatt Then
                Me.m_StaffelRabatt_Kunde = r.Rabatt / 100.0 'aus Kunde-Rabatte
                If m_StaffelRabatt_Kunde < 0.01 Then
                    Me.m_StaffelRabatt_Kunde = Me.m_StaffelRabatt_Kunde * 100.0
                ElseIf m_StaffelRabatt_Kunde > 1.0 Then
                    Me.m_StaffelRabatt_Kunde = Me.m_StaffelRabatt_Kunde / 100.0
                End If
            ElseIf r.RabattTyp = Adressen.Allgemein.AdrConnect.KundeRabatt_Result.eKundeRabattTyp.StandardKundeRabatt Then
                Me._Standardrabatt_Kunde = r.Rabatt / 100.0 'von Kunden-Tabelle
                If Me._Standardrabatt_Kunde < 0.01 Then
                    Me._Standardrabatt_Kunde = Me._Standardrabatt_Kunde * 100.0
                ElseIf m_StaffelRabatt_Kunde > 1.0 Then
                    Me._Standardrabatt_Kunde = Me._Standardrabatt_Kunde / 100.0
                End If
            End If
        Else
            Me._Standardrabatt_Kunde = 0.0
            Me.m_StaffelRabatt_Kunde = 0.0
        End If

        'Nicht rabattierte Artikel
        If Not Me.m_Artikel.Rabattierbar Then
            Me.m_StaffelRabatt_Kunde = 0.0
            Me._Standardrabatt_Kunde = 0.0
            Me.m_StandardVorgabeRabatt = 0.0
        End If

        Me.m_AktionsPreis = getAktionsPreis()

        ' Based on the quantity-inclusive EK_Netto: 8.00 × 3 × (1 − 0.05) = 22.80.
        Me.m_EK_Netto_Rabattiert = Me.EK_Netto * (1 - Me.m_Staffelrabatt)

        loadKundenpreise()

        'VE - Handling
        If Me.m_Artikel.VE_Handling_Aktiv AndAlso  'VE-Handling ist aktiv
        Me.m_VE_EAN <> Me.m_Artikel.ISBN Then 'ANR oder EAN entspricht nicht der Basisnummer

            Dim VE_Adapter As New Belletra.Basis.tblArtikel_EANTableAdapters.Artikel_EANTableAdapter
            Me.m_VE_Row = VE_Adapter.GetDataByArtikelident_EAN(Me.m_Artikel.ArtikelIdent, Me.m_VE_EAN).FirstOrDefault
            If Not Me.m_VE_Row Is Nothing Then
                ' A row with VE of at most 1 and no VE_VK adds nothing, so it is dropped and VK
                ' falls back to the other prices.
                If Me.m_VE_Row.VE <= 1.0 AndAlso Me.m_VE_Row.VE_VK = 0.0 Then
                    Me.m_VE_Row = Nothing
                End If
            End If
        End If

        LoadBundleDaten()
    End Sub

    ''' <summary>
    ''' Each entry is built with the discount VerwendeterRabatt chooses, so this must run after all
    ''' discount fields are final. Entries are added, not replaced.
    ''' </summary>
    Private Sub LoadBundleDaten()
        'Bundle - Daten
        If Me.m_Artikel Is Nothing Then Exit Sub
        If Me.m_Artikel.BundleAktiv Then
            For Each objBundleDaten As ArtikelBundleDaten In Me.m_Artikel.BundleDaten
                Me.m_lstBundleDaten.Add(New BundleRabattInfo(objBundleDaten, VerwendeterRabatt))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns the entry with the given InternalIdent, or Nothing when none matches. With an empty
    ''' list the function ends without a Return, which also gives Nothing.
    ''' </summary>
    Public Function GetBundleRabattInfo(ByVal InternalIdent As Long) As BundleRabattInfo
        If Not Me.m_lstBundleDaten Is Nothing AndAlso Me.m_lstBundleDaten.Count > 0 Then
            Return Me.m_lstBundleDaten.Where(Function(f) f.InternalIdent = InternalIdent).FirstOrDefault
        Else

        End If
    End Function

    ''' <summary>
    ''' Loads the customer; a price group takes precedence over a supplier price basis, and only one
    ''' of the two is read. Price group 2 reads the column VK_Gruppe2 of the article's
    ''' Artikel_Preisgruppen row. A NULL price, a missing row or a customer that cannot be loaded
    ''' leaves the price at 0, so VK skips it.
    ''' </summary>
    Private Sub loadKundenpreise()
        Dim tbl As New DataTable
        Dim Kunde As New Adressen.Allgemein.Adresse(Me.m_KundenNummer, Adressen.Allgemein.AdrGruppe.Kunde, Adressen.Allgemein.EingrenzungSuche.Keine)
        Kunde.Nachlesen()
        If Kunde.Datengeladen Then
            'VK - Preisgruppe
            If Kunde.VK_Preisgruppe > 0 Then
                Dim ComPreisgruppe As New SqlCommand
                ComPreisgruppe.CommandText = "SELECT TOP 1 * FROM Artikel_Preisgruppen WHERE Artikelident=@Artikelident"
                ComPreisgruppe.Parameters.AddWithValue("@Artikelident", Me.m_Artikel.ArtikelIdent)
                tbl = ArtikelConnect.SqlConnector.GetData(ComPreisgruppe, False)
                If Not tbl Is Nothing Then
                    If tbl.Rows.Count = 1 Then
                        If Not IsDBNull(tbl.Rows(0)("VK_Gruppe" + Kunde.VK_Preisgruppe.ToString.Trim)) Then
                            Me.m_VK_Preisgruppe_Alles = CDbl(tbl.Rows(0)("VK_Gruppe" + Kunde.VK_Preisgruppe.ToString.Trim))
                            Me.m_VK_Preisgruppe_Rechnung = CDbl(tbl.Rows(0)("VK_Gruppe" + Kunde.VK_Preisgruppe.ToString.Trim))
                        Else 'kein VK für Preisgruppe
                        End If
                    Else 'kein Preis
                    End If
                End If
            ElseIf Kunde.Kunde_Preisbasis_Lieferant > 0 Then
                tbl = Nothing
                Dim ComLieferant As New SqlCommand
                ComLieferant.CommandText = "SELECT * FROM [Artikel Einkauf] WHERE VKBrutto > 0 AND Artikelident=@Artikelident AND LieferantNr=@LieferantNr"
                ComLieferant.Parameters.AddWithValue("@Artikelident", Me.m_Artikel.ArtikelIdent)
                ComLieferant.Parameters.AddWithValue("@LieferantNr", Kunde.Kunde_Preisbasis_Lieferant)
                tbl = ArtikelConnect.SqlConnector.GetData(ComLieferant, False)
                If Not tbl Is Nothing Then
                    If tbl.Rows.Count > 0 Then
                        If tbl.Rows.Count = 1 Then
                            Me.m_VK_Lieferant = CDbl(tbl.Rows(0)("VKBrutto"))
                        Else
                        End If
                    End If
                End If
            End If
        Else
            'daten können nicht nicht geladen werden
        End If
    End Sub

    ''' <summary>
    ''' Picks the highest tier reached: with tiers at 5, 10 and 20 and Menge 12, the tier at 10
    ''' applies. A Rabatt above 1 is a percent, so 5 gives 0.05. With no row or a NULL AbMenge the
    ''' function ends without a Return and yields 0.
    ''' </summary>
    Private Function getStaffelrabatt() As Double
        Dim tbl As New DataTable
        Dim Com As New SqlCommand
        Com.CommandText = "SELECT TOP 1 * FROM Artikel_StaffelRabatte WHERE Artikelident=@Artikelident AND AbMenge <= @Menge ORDER BY AbMenge DESC"
        Com.Parameters.AddWithValue("@Artikelident", Me.m_Artikel.ArtikelIdent)
        Com.Parameters.AddWithValue("@Menge", Me.m_Menge)
        tbl = ArtikelConnect.SqlConnector.GetData(Com, False)
        If Not tbl Is Nothing Then
            If tbl.Rows.Count > 0 Then
                If Not IsDBNull(tbl.Rows(0)("AbMenge")) Then
                    If tbl.Rows(0)("Rabatt") > 1 Then
                        Me.m_Staffelrabatt = tbl.Rows(0)("Rabatt") / 100
                    Else
                        Me.m_Staffelrabatt = CDbl(tbl.Rows(0)("Rabatt"))
                    End If
                    Return Me.m_Staffelrabatt
                Else
                    'kein Staffelrabatt
                End If
            Else
                'kein staffelrabatt
            End If
        End If
    End Function

    ''' <summary>
    ''' A customer number of 0 or less gives Nothing, so no customer discount is looked up.
    ''' </summary>
    Private Function getStaffelrabatt_Kunde() As Adressen.Allgemein.AdrConnect.KundeRabatt_Result
        If Me.m_KundenNummer > 0 Then
            Return Adressen.Allgemein.AdrConnect.GetRabatt_Kunde(Me.m_KundenNummer, Me.m_Menge)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Reads a special price whose Von–Bis range contains today; with several rows, the first one
    ''' returned is used. It sets m_AktionsPreis itself as well. With no row or a NULL value it
    ''' returns 0, which VK treats as no special price.
    ''' </summary>
    Private Function getAktionsPreis() As Double

        Dim tbl As New DataTable
        Dim Com As New SqlCommand
        Com.CommandText = "SELECT SonderVK FROM Artikel_Sonderpreise WHERE Artikelident=@Artikelident AND Von<=@VonDatum And Bis>=@BisDatum "
        Com.Parameters.AddWithValue("@Artikelident", Me.m_Artikel.ArtikelIdent)
        Com.Parameters.AddWithValue("@VonDatum", Now.Date)
        Com.Parameters.AddWithValue("@BisDatum", Now.Date)

        tbl = ArtikelConnect.SqlConnector.GetData(Com, False)
        If Not tbl Is Nothing Then
            If tbl.Rows.Count > 0 Then
                If Not IsDBNull(tbl.Rows(0)("SonderVK")) Then
                    Me.m_AktionsPreis = CDbl(tbl.Rows(0)("SonderVK"))
                    Return Me.m_AktionsPreis
                Else
                End If
            Else
            End If
        End If

    End Function
#End Region

End Class

''' <summary>
''' The pair returned by VerwendeterRabatt: the discount as a fraction and the rule that supplied
''' it.
''' </summary>
Public Class RabattInfo
    Public Enum eRabattTyp
        StandardVorgabeRabatt = 0
        KundenRabatt = 1
        Staffelrabatt = 2
        Staffelrabatt_Kunde = 3
        StandardVorgabeRabattUndVolleMwstRabatt = 4
        KundenRabattUndVolleMwstRabatt = 5
        StaffelrabattUndVolleMwstRabatt = 6
        Staffelrabatt_KundeUndVolleMwstRabatt = 7
    End Enum

    ''' <summary>
    ''' Declared as String, so the Double passed to the constructor is converted to text in the
    ''' current culture.
    ''' </summary>
    Private _Rabatt As String
    Private _RabattTyp As eRabattTyp

    Public Property Rabatt As String
        Get
            Return Me._Rabatt
        End Get
        Set(value As String)
            Me._Rabatt = value
        End Set
    End Property
    Public Property RabattTyp As eRabattTyp
        Get
            Return Me._RabattTyp
        End Get
        Set(value As eRabattTyp)
            Me._RabattTyp = value
        End Set
    End Property
    Public Sub New(ByVal Rabatt As Double, ByVal Typ As eRabattTyp)
        Me.Rabatt = Rabatt
        Me.RabattTyp = Typ
    End Sub
End Class

''' <summary>
''' Data access of the articles shared by the article parts (the screens' ArtikelConnect in
''' BelleTra.Artikel builds on it): the connector, the article search, the free article number and
''' deleting an article.
''' </summary>
Public Class ArtikelConnect
    ''' <summary>
    ''' The shared connector for every query in this file, including those of PriceInfo; it is
    ''' settable, so all queries follow a replaced instance.
    ''' </summary>
    Public Shared Property SqlConnector As Quatero.Basis.Datenbank.SqlConnector = New Quatero.Basis.Datenbank.SqlConnector

    ''' <summary>Which fields the tree search (procedure ArtikelSucheBaum) looks in.</summary>
    Public Enum ArtikelSuchFelderOption
        Standartsatz_Artikelnummer = 0
        Baumsuche = 1
    End Enum

    Public Structure ArtikelLöschenResult
        Public Property Artikelident As Long
        Public Property Gelöscht As Boolean
        Public Property ReturnCode As Integer
        Public Property ReturnText As String
    End Structure

    ''' <summary>True when the program runs inside the Access front end.</summary>
    Public Shared Function isAccessAktiv() As Boolean
        Return App.AccessApplication IsNot Nothing
    End Function

    ''' <summary>
    ''' Finds articles by a search word: an ISBN/EAN (dashes ignored, an ISBN-10 also as its EAN) or
    ''' an article number exactly, an ident with Eingrenzung ArtikelIdent, otherwise Matchcode and
    ''' Bezeichnung beginning with the word (anywhere with VolltextSuche; also Autor and Verlag with
    ''' AlleFelderDurchsuchen). An ISBN/EAN not found is looked up online once when
    ''' ForceOnlineSuche is set.
    ''' </summary>
    Public Shared Function DatenSuche(SuchBegriff As String, AlleFelderDurchsuchen As Boolean, Optional Eingrenzung As EingrenzungSuche = EingrenzungSuche.Keine,
                                      Optional ForceOnlineSuche As Boolean = False, Optional VolltextSuche As Boolean = False, Optional DeaktiveArtikelUnterdrücken As Boolean = True) As DataTable
        ' Nothing is treated as an empty string, and surrounding blanks are removed before
        ' classification.
        SuchBegriff = If(SuchBegriff, "").Trim
        Dim cmd As SqlCommand = SqlConnector.CreateSqlCommand
        Dim where As String
        Dim isIsbn As Boolean = False
        If Eingrenzung = EingrenzungSuche.ArtikelIdent Then
            where = "Artikelident=@Ident"
            ' Val reads only the leading number, so "123abc" searches for ident 123.
            cmd.Parameters.AddWithValue("@Ident", UtilInt.NZ(Val(SuchBegriff)))
        Else
            ' WhichKey classifies the text without dashes, and the stored ISBN is compared without
            ' dashes as well.
            Dim nr As String = SuchBegriff.Replace("-", "")
            Select Case LiBraSBiblio.modArtikel.WhichKey(nr)
                Case LiBraSBiblio.WhichKeyType.ISBN, LiBraSBiblio.WhichKeyType.ISBN13, LiBraSBiblio.WhichKeyType.EAN
                    isIsbn = True
                    where = "(REPLACE(ISBN,'-','')=@Nr OR REPLACE(ISBN,'-','')=@Ean)"
                    cmd.Parameters.AddWithValue("@Nr", nr)
                    ' An ISBN-10 is also matched as its EAN, so an article stored under either
                    ' form is found.
                    cmd.Parameters.AddWithValue("@Ean", If(nr.Length = 10, LiBraSBiblio.modString.ISBN_to_EAN(nr), nr))
                Case LiBraSBiblio.WhichKeyType.eIsArtikelnummer
                    where = "Artikelnummer=@Nr"
                    cmd.Parameters.AddWithValue("@Nr", SuchBegriff)
                Case Else
                    ' "Harry" becomes "Harry%" (begins with), or "%Harry%" when VolltextSuche is
                    ' set.
                    Dim wort As String = If(VolltextSuche, "%", "") & SuchBegriff & "%"
                    where = "(Matchcode LIKE @Wort OR Bezeichnung LIKE @Wort OR Artikelnummer=@Nr OR EigeneArtikelNummer=@Nr" &
                        If(AlleFelderDurchsuchen, " OR Autor LIKE @Wort OR Verlag LIKE @Wort", "") & ")"
                    cmd.Parameters.AddWithValue("@Wort", wort)
                    cmd.Parameters.AddWithValue("@Nr", SuchBegriff)
            End Select
        End If
        ' Appended after every branch; the ISBN and word conditions are in parentheses, so the AND
        ' covers all of their alternatives.
        If DeaktiveArtikelUnterdrücken Then where &= " AND ISNULL(Artikel_deaktiv,0)=0"
        cmd.CommandText = "SELECT Artikelident, Artikelnummer, ISBN, Matchcode, Bezeichnung, Autor, Verlag, VK, Bestand FROM Artikel WHERE " & where & " ORDER BY Matchcode"
        Dim dt As DataTable = SqlConnector.GetData(cmd, False)
        ' The online lookup happens only for an ISBN or EAN that found nothing. When SEARCH_ISBN
        ' reports success, the same command runs once more.
        If isIsbn AndAlso ForceOnlineSuche AndAlso (dt Is Nothing OrElse dt.Rows.Count = 0) Then
            If GlobalVar.OnlineSuche.SEARCH_ISBN(SuchBegriff.Replace("-", ""), False, True, False, False) Then dt = SqlConnector.GetData(cmd, False)
        End If
        Return dt
    End Function

    ''' <summary>
    ''' The next free article number: "A" and seven digits, one above the highest such number in
    ''' Artikel (procedure NeueArtikelNummer). The ident of the article asking is not needed.
    ''' </summary>
    Public Shared Function ArtikelFreieNummerSuchen(Artikelident As Object) As String
        Return LiBraS.Artikel.Datenzugriff.clsArtikel.NeueArtikelnummer()
    End Function

    ''' <summary>
    ''' Deletes an article with its EANs, purchase data and bundle positions. An article with
    ''' stock bookings or goods receipts stays (ReturnCode 100).
    ''' </summary>
    Public Shared Function ArtikelLöschen(Artikelident As Long, Optional MeldungAusgeben As Boolean = True) As ArtikelLöschenResult
        ' Gelöscht stays False and ReturnCode stays 0 unless they are set below.
        Dim result As New ArtikelLöschenResult With {.Artikelident = Artikelident}
        If ArtikelBase.HasBestandsbuchungen(Artikelident) OrElse ArtikelBase.HasWareneingänge(Artikelident) Then
            result.ReturnCode = 100
            result.ReturnText = "Der Artikel hat Bestandsbuchungen oder Wareneingänge - Löschen nicht möglich"
        Else
            Dim cmd As SqlCommand = SqlConnector.CreateSqlCommand
            cmd.Parameters.AddWithValue("@Artikelident", Artikelident)
            ' Dependent rows are deleted first and the Artikel row last, in one batch.
            ' ExecuteNonQuery errors are not caught here, so a failing delete throws to the
            ' caller.
            cmd.CommandText = "DELETE FROM Artikel_EAN WHERE Artikelident=@Artikelident; DELETE FROM [Artikel Einkauf] WHERE Artikelident=@Artikelident; " &
                "DELETE FROM Artikel_Bundle WHERE KopfArtikelident=@Artikelident; DELETE FROM Artikel WHERE Artikelident=@Artikelident"
            cmd.ExecuteNonQuery()
            result.Gelöscht = True
            Belletra.Basis.Logging.Anlegen("Artikel " & Artikelident & " gelöscht", Belletra.Basis.Logging.LibrasModul.ArtikelStamm)
        End If
        ' The message appears only when nothing was deleted and the caller asked for it.
        If Not result.Gelöscht AndAlso MeldungAusgeben Then
            MsgBox(result.ReturnText & vbNewLine & "Artikel " & Artikelident & " wurde nicht gelöscht!", MsgBoxStyle.Exclamation, "Hinweis")
        End If
        Return result
    End Function
End Class
