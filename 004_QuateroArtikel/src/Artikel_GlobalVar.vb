' Holds the article module's settings in one shared object that is created on first use and reused
' by every caller until it is reset. Artikel_GlobalVar loads all values in its constructor: some
' from the per-user registry section and some from the shared Vorgabe store. A few setters write
' the new value straight back through VorgabenSchreiben, to the store matching the format and
' scope they pass. VorgabenVerwalten caches the instance and can drop it or rebuild it.
' ProgrammeStarten keeps at most one form manager for the Datanorm window and forgets it when that
' manager's message loop ends.
Option Compare Text
Option Explicit On

Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben

Imports Quatero.Basis.Datentypen

Imports Quatero.Artikel.Daten

Public Class VorgabenVerwalten

#Region "Varirablen"
    ''' <summary>
    ''' The cached settings object. Nothing means the next globalVorgaben call builds a new one,
    ''' which re-reads every value.
    ''' </summary>
    Private Shared m_globalVar As Artikel_GlobalVar
#End Region

#Region "Methoden"

    ''' <summary>
    ''' Setzt die globale Variable auf Nothing
    ''' </summary>
    ''' <remarks>
    ''' Wird die globale Variabele irgendwo geändert so sorgt dieser Aufruf dafür 
    ''' dass die Werte an anderen Stellen neu eingelesen werden wenn der Zugriff 
    ''' das nächste mal geschieht
    ''' </remarks>
    Public Shared Sub globaleVorgabenNothingSetzen()
        m_globalVar = Nothing
    End Sub

    ''' <summary>
    ''' Unlike globaleVorgabenNothingSetzen, this reloads immediately, so all registry and Vorgabe
    ''' reads happen during this call. Clearing the field first means that if the constructor
    ''' throws, the cache stays Nothing rather than keeping the old object, and the next
    ''' globalVorgaben call tries again.
    ''' </summary>
    Public Shared Sub globalVorgabenNachlesen()
        m_globalVar = Nothing
        m_globalVar = New Artikel_GlobalVar
    End Sub


    ''' <summary>
    ''' Lazy access point. All callers receive the same instance, so a value set through one
    ''' reference is seen by every other caller until the cache is cleared or rebuilt.
    ''' </summary>
    Public Shared Function globalVorgaben() As Artikel_GlobalVar
        If m_globalVar Is Nothing Then
            m_globalVar = New Artikel_GlobalVar
        End If
        Return m_globalVar
    End Function

#End Region

End Class
   

    ''' <summary>
    ''' Article-specific settings layered on a base class. The constructor fills every field, so an
    ''' instance is complete as soon as it exists.
    ''' </summary>
    Public Class Artikel_GlobalVar
        Inherits Suchen.Artikel_GlobalVar

#Region "Variablen Deklaration"
        Private m_FormNummer As Integer 'Formnummer für Druck, default=1
        Private m_FormNummer_Makro As Integer 'Formnummer für Makrodruck, default=1

        ''' <summary>
        ''' Backing field for Artikel_MaskenArt. It is loaded from the per-user registry with a
        ''' default of 0.
        ''' </summary>
        Private m_Artikel_Finder_MaskenArt As Integer

        Private m_Artikel_EigenerLangText_Farbe As String

        Private m_Artikel_EigenerLangText_Grösse As String

        Private m_Artikel_EigenerLangText_Font As String

        ''' <summary>
        ''' Loaded from the shared Vorgabe store as a Boolean. The setter, however, writes it
        ''' through the "int" branch of VorgabenSchreiben into the shared store, not the registry.
        ''' </summary>
        Private m_EkPreiseWurdenBerechnet As Boolean
        Private m_DatanormOrdnerPfad As String

        ''' <summary>
        ''' Loaded by parsing a string Vorgabe whose default is "01.01.2000". The setter writes it
        ''' back through the "string" branch into the shared store.
        ''' </summary>
        Private m_VkZahlenErmitteltAm As Date

        Private m_Artikel_RefArtikelAnzeige As Boolean
        Private m_Artikel_PreisHistorieAnzeigen As Boolean
        Private m_Artikel_UnterArtikelAnzeigen As Boolean
        ''' <summary>
        ''' Loaded from the shared Double Vorgabe with a default of 0.
        ''' </summary>
        Private m_Lager_MaxBuchungsAbweichung As Double
        Private m_NachSuchenBuchen As Boolean
        Private m_LagerErstaufnahme As Boolean
        Private m_Lager_VerplantMitRefrenzMengen As Boolean
        Private m_Lager_BestelltMitRefrenzMengen As Boolean

        Private m_Artikel_Inventur As Boolean

        ''' <summary>
        ''' Loaded from the per-user registry in VorgebenLesen. Assigning it only changes the
        ''' in-memory value, because no code here persists it.
        ''' </summary>
        Public Property Data_AutomatikModus As Boolean


#End Region

        ''' <summary>
        ''' Parsed from the registry string "Data_AutoZeit", which defaults to "00:00". Like
        ''' Data_AutomatikModus, assigning it does not persist it.
        ''' </summary>
        Property Data_AutoZeit As Date

        Private m_Finder_AlleHändlerAktiv As Boolean

        ''' <summary>
        ''' Merkt sich die Checkbox im Finder "Alle Händler Auch Suchen"
        ''' </summary>
        Public Property Finder_AlleHändlerAktiv() As Boolean
            Get
                Return m_Finder_AlleHändlerAktiv
            End Get
            Set(ByVal value As Boolean)
                ' The per-user flag True sends this to the registry. VorgebenLesen also assigns
                ' through this property, so every new instance writes the loaded value straight
                ' back.
                m_Finder_AlleHändlerAktiv = value
                VorgabenSchreiben("Artikel_Finder_AlleHändlerAktiv", value, "boolean", True)
            End Set
        End Property

        ''' <summary>
        ''' Returns "" when the code is empty or no dealer row matches. Single quotes are doubled so
        ''' the code stays inside the SQL literal, e.g. A'B becomes 'A''B'.
        ''' </summary>
        Public Shared Function GetHändlerName(ByVal HKZ As String) As String
            GetHändlerName = ""
            If Not IsStringLeer(HKZ) Then
                GetHändlerName = UtilString.NZ(SqlConnector.DLookUp("Name", "Händler", "Nummer='" & HKZ.Replace("'", "''") & "'"), "")
            End If
        End Function

        ''' <summary>
        ''' Read from the registry on load. Assigning it later is not saved.
        ''' </summary>
        Property ArtikelInfoBeiAufrufAnzeigen As Boolean

        Public Property VkZahlenErmitteltAm As Date
            Get
                ' Passes the field through UtilDate.NZ with the same fallback text used when
                ' loading.
                Return UtilDate.NZ(m_VkZahlenErmitteltAm, "01.01.2000")
            End Get
            Set(value As Date)
                m_VkZahlenErmitteltAm = value
                VorgabenSchreiben("Artikel_VkZahlenErmitteltAm", m_VkZahlenErmitteltAm, "string")
            End Set
        End Property

        ''' <summary>
        ''' Umsortieren der Artikelliste im Papierkorb
        ''' </summary>
        ''' <remarks>
        ''' false, dann Sortierung 1.Größe, 2.Preis
        ''' true, dann Sortierung 1.NachSuchenBestand, 2.BestelltMenge
        ''' </remarks>
        Property ArtikelInPapierkorb As Boolean

        ''' <summary>
        ''' Builds one of two queries. With MitAnzahl False, it lists each macro sorted by dealer
        ''' code and number. With MitAnzahl True, it joins macros to articles on dealer and order
        ''' number, so macros with no matching article do not appear. When
        ''' Artikel_SuchenNurEigeneMakros is set, both queries are limited to HKZ '0000'.
        ''' </summary>
        Function GetMakroSource(Optional ByVal MitAnzahl As Boolean = False) As DataTable

            Dim dt As DataTable, Where As String = ""
            If Me.Artikel_SuchenNurEigeneMakros = True Then
                Where = " WHERE ArtikelMakros.HKZ='0000'"
            End If

            Dim sql As String
            If MitAnzahl = False Then
                sql = "SELECT ArtikelMakros.HKZ, " & _
                                    "ArtikelMakros.MakroNummer as Makro, " & _
                                    "ArtikelMakros.Text " & _
                            "FROM ArtikelMakros " & Where & " " & _
                           "ORDER BY ArtikelMakros.HKZ, ArtikelMakros.MakroNummer"
            Else
                ' Rows are grouped only by MakroNummer, so HKZ and Text are taken as MAX within
                ' each group. Example: macro 5 under HKZ '0000' with 3 articles and under '1234'
                ' with 2 articles yields one row with HKZ '1234' and Anzahl_Artikel 5.
                sql = "SELECT maX(ArtikelMakros.HKZ) as HKZ, " & _
                        "MAX(ArtikelMakros.MakroNummer) as Makro, " & _
                        "Max(ArtikelMakros.Text) as Bezeichnung, " & _
                        " COUNT(Artikel.Nummer) as Anzahl_Artikel " & _
                        " From ArtikelMakros " & _
                        " INNER JOIN Artikel " & _
                        "on (ArtikelMakros.Haendler=Artikel.HKZ) " & _
                            "AND (ArtikelMakros.ArtikelNr=Artikel.Bestellnr)" & Where & " Group BY ArtikelMakros.MakroNummer " & _
                        "ORDER BY maX(ArtikelMakros.HKZ),Max(ArtikelMakros.MakroNummer)"
            End If

            dt = SqlConnector.GetData(sql)

            If dt Is Nothing Then Return Nothing Else Return dt

        End Function

        ''' <summary>
        ''' Zeigt bzw. speichert die zuletzt benutzte Maskenart
        ''' </summary>
        ''' <remarks>
        ''' O= Alle Felder anzeigen
        ''' 1= Nur die Felder anzeigen bei denen die Checkbox "Suchen" aktiviert ist. 
        ''' </remarks>
        Public Property Artikel_MaskenArt() As Integer
            Get
                Return m_Artikel_Finder_MaskenArt
            End Get
            Set(value As Integer)
                m_Artikel_Finder_MaskenArt = value
                ' Stored per user in the registry, matching where VorgebenLesen reads it.
                VorgabenSchreiben("Artikel_Finder_MaskenArt", value, "int", True)
            End Set
        End Property

        ReadOnly Property Artikel_RefArtikelAnzeige() As Boolean
            Get
                Return m_Artikel_RefArtikelAnzeige
            End Get
        End Property

        ReadOnly Property Artikel_PreisHistorieAnzeigen() As Boolean
            Get
                Return m_Artikel_PreisHistorieAnzeigen
            End Get
        End Property

        ReadOnly Property Lager_MaxBuchungsAbweichung() As Double
            Get
                Return UtilDouble.NZ(m_Lager_MaxBuchungsAbweichung)
            End Get
        End Property

        ReadOnly Property NachSuchenBuchen() As Boolean
            Get
                Return m_NachSuchenBuchen
            End Get
        End Property

        ReadOnly Property LagerErstaufnahme() As Boolean
            Get
                Return m_LagerErstaufnahme
            End Get
        End Property

        '''<summary>
        ''' False = Lagerentnahme wird verplant
        ''' True = Lagerentnahme wird bestellt
        ''' </summary>
        Public ReadOnly Property Lager_BestelltMitRefrenzMengen() As Boolean
            Get
                Return m_Lager_BestelltMitRefrenzMengen
            End Get
        End Property

        Public ReadOnly Property Artikel_Inventur() As Boolean
            Get
                Return m_Artikel_Inventur
            End Get
        End Property


        '''<summary>
        ''' False = Lagerentnahme wird verplant
        ''' True = Lagerentnahme wird mitverplant
        ''' </summary>
        Public ReadOnly Property Lager_VerplantMitRefrenzMengen() As Boolean
            Get
                Return m_Lager_VerplantMitRefrenzMengen
            End Get
        End Property

        Public ReadOnly Property Artikel_UnterArtikelAnzeigen() As Boolean
            Get
                Return m_Artikel_UnterArtikelAnzeigen
            End Get

        End Property

        ''' <summary>
        ''' Print form number, loaded from registry key "DruckVorlage".
        ''' </summary>
        Public ReadOnly Property Artikel_FormularVorlage() As Integer
            Get
                Return m_FormNummer
            End Get

        End Property

        ''' <summary>
        ''' Macro print form number, loaded from registry key "DruckVorlage_Makro".
        ''' </summary>
        Public ReadOnly Property Artikel_MakroFormularVorlage() As Integer
            Get
                Return m_FormNummer_Makro
            End Get
        End Property

        Public Property EkPreiseWurdenBerechnet() As Boolean
            Get
                Return m_EkPreiseWurdenBerechnet
            End Get
            Set(ByVal value As Boolean)
                m_EkPreiseWurdenBerechnet = value
                ' LokalerWert False routes this to the shared Vorgabe store, so the change applies
                ' beyond the current user.
                VorgabenSchreiben("Artikel_EkPreiseWurdenBerechnet", value, "int", False)
            End Set
        End Property

        ''' <summary>
        ''' Taken from the shared string Vorgabe, falling back to "Arial" when none is returned; the
        ''' size and colour below fall back to "10" and "Black" the same way.
        ''' </summary>
        Public ReadOnly Property Artikel_EigenerLangText_Font() As String
            Get
                Return m_Artikel_EigenerLangText_Font
            End Get

        End Property

        Public ReadOnly Property Artikel_EigenerLangText_Grösse() As String
            Get
                Return m_Artikel_EigenerLangText_Grösse
            End Get
        End Property

        Public ReadOnly Property Artikel_EigenerLangText_Farbe() As String
            Get
                Return m_Artikel_EigenerLangText_Farbe
            End Get
        End Property
        '''<summary>
        ''' Bei Händlerwechsel kann das Suchfeld leer sein um dann alle Artikel an zu zeigen 
        ''' sollte es aber einen Wert enthalten so werden die im Finder angezeiten Artikel zeigen. 
        '''</summary>
        Public Property Artikel_HaendlerWechselSuchFeldLeer As Boolean

        ''' <summary>
        ''' Regiepreise auf 10 Cent oder ganzen Euro runden
        ''' </summary>
        Public Property Artikel_RegieRunden As Boolean


#Region "private Methoden"

        ''' <summary>
        ''' Converts Value with the NZ helper for the chosen type, then saves it. LokalerWert True
        ''' writes to the local registry section; otherwise the value goes to the shared Vorgabe
        ''' store through the static SaveVorgabewert. An unknown DatenFormat only shows a message
        ''' box and saves nothing.
        ''' </summary>
        Private Sub VorgabenSchreiben(Key As String, Value As Object, DatenFormat As String, Optional ByVal LokalerWert As Boolean = False)
            Dim regStr As New RegistryStr(RegistrySection.bvWriteLocal) ':="11.01.12
            Dim regBool As New RegistryBool(RegistrySection.bvWriteLocal)
            Dim regInt As New RegistryInt(RegistrySection.bvWriteLocal)
            Dim regDouble As New RegistryDouble(RegistrySection.bvWriteLocal)
            Dim valStr As String
            Dim valBool As Boolean
            Dim valInt As Integer
            Dim valDouble As Double
            Dim volBoolGlobal As New VorgabeBool ':="11.01.12
            Dim volInt As New VorgabeInt
            Dim volDouble As New VorgabeDouble
            Dim volStr As New VorgabeStr
            ' Under Option Compare Text, these string cases match case-insensitively, so "Boolean"
            ' and "boolean" choose the same branch.
            Select Case DatenFormat
                Case "string"
                    valStr = UtilString.NZ(Value)
                    If LokalerWert Then
                        regStr.SaveSetting(Key, valStr)
                    Else
                        VorgabeStr.SaveVorgabewert(Key, valStr)
                    End If
                Case "int"
                    valInt = UtilInt.NZ(Value)
                    If LokalerWert Then
                        regInt.SaveSetting(Key, valInt)
                    Else
                        VorgabeInt.SaveVorgabewert(Key, valInt)
                    End If
                Case "double"
                    valDouble = UtilDouble.NZ(Value)
                    If LokalerWert Then
                        regDouble.SaveSetting(Key, valDouble)
                    Else
                        VorgabeDouble.SaveVorgabewert(Key, valDouble)
                    End If
                Case "boolean"
                    valBool = UtilBool.NZ(Value)
                    If LokalerWert Then 'True=Nur für diesen User
                        regBool.SaveSetting(Key, valBool)
                    Else
                        VorgabeBool.SaveVorgabewert(Key, valBool)
                    End If
                Case Else
                    MsgBox("VorgabenSchreiben: DatenFormat nicht unterstützt")
            End Select

        End Sub

        ''' <summary>
        ''' Reads the finder, print and UI choices from the per-user registry, and the stock,
        ''' display and long-text settings from the shared Vorgabe store. Each read supplies its own
        ''' default for a missing value.
        ''' </summary>
        Private Sub VorgebenLesen()
            Dim regStr As RegistryStr = New RegistryStr(RegistrySection.bvWriteLocal)
            Dim regBool As New RegistryBool(RegistrySection.bvWriteLocal)
            Dim regInt As New RegistryInt(RegistrySection.bvWriteLocal)
            Dim regIntG As New RegistryInt(RegistrySection.bvWriteNone)
            Dim volStr As New VorgabeStr
            ' Assigned through the property rather than the field, so this read also triggers a
            ' registry write of the same value.
            Finder_AlleHändlerAktiv = regBool.GetSetting("Artikel_Finder_AlleHändlerAktiv", False)
            Data_AutomatikModus = regBool.GetSetting("Data_AutomatikModus", False)
            ' Registry values are stored as text, so the time is parsed here; a missing key yields
            ' the parse of "00:00".
            Data_AutoZeit = UtilDate.StringToDate(regStr.GetSetting("Data_AutoZeit", "00:00"))
            Artikel_HaendlerWechselSuchFeldLeer = regBool.GetSetting("Artikel_HaendlerWechselSuchFeldLeer", False)

            m_FormNummer = regInt.GetSetting("DruckVorlage", 1)
            m_FormNummer_Makro = regInt.GetSetting("DruckVorlage_Makro", 1)

            m_Artikel_Finder_MaskenArt = regInt.GetSetting("Artikel_Finder_MaskenArt", 0)
            ArtikelInfoBeiAufrufAnzeigen = regBool.GetSetting("ArtikelInfoBeiAufrufAnzeigen", False)

            m_Artikel_RefArtikelAnzeige = VorgabeBool.GetVorgabewert("Artikel_RefArtikelAnzeigen", True)
            m_Artikel_PreisHistorieAnzeigen = VorgabeBool.GetVorgabewert("Artikel_PreisHistorieAnzeigen", True)
            m_Artikel_UnterArtikelAnzeigen = VorgabeBool.GetVorgabewert("Artikel_UnterArtikelAnzeigen", True)
            m_Lager_MaxBuchungsAbweichung = VorgabeDouble.GetVorgabewert("Lager_MaxBuchungsAbweichung", 0)
            m_NachSuchenBuchen = VorgabeBool.GetVorgabewert("NachSuchenBuchen", False)
            m_LagerErstaufnahme = VorgabeBool.GetVorgabewert("LagerErstaufnahme", False)
            m_Lager_VerplantMitRefrenzMengen = VorgabeBool.GetVorgabewert("Lager_VerplantMitRefrenzMengen", False)
            m_Lager_BestelltMitRefrenzMengen = VorgabeBool.GetVorgabewert("Lager_BestelltMitRefrenzMengen", False)
            m_Artikel_Inventur = VorgabeBool.GetVorgabewert("Artikel_Inventur", False)

            m_Artikel_EigenerLangText_Farbe = UtilString.NZ(VorgabeStr.GetVorgabewert("Artikel_LangText_Farbe"), "Black")
            m_Artikel_EigenerLangText_Grösse = UtilString.NZ(VorgabeStr.GetVorgabewert("Artikel_LangText_Grösse"), "10")
            m_Artikel_EigenerLangText_Font = UtilString.NZ(VorgabeStr.GetVorgabewert("Artikel_LangText_Font"), "Arial")
            ArtikelInPapierkorb = VorgabeBool.GetVorgabewert("ArtikelInPapierkorb", False)
            ' Unlike its neighbours, this read passes no explicit default.
            m_EkPreiseWurdenBerechnet = VorgabeBool.GetVorgabewert("Artikel_EkPreiseWurdenBerechnet")
            m_VkZahlenErmitteltAm = UtilDate.StringToDate(VorgabeStr.GetVorgabewert("Artikel_VkZahlenErmitteltAm", "01.01.2000"))

        End Sub

#End Region

        ''' <summary>
        ''' Every construction, including the ones in VorgabenVerwalten, performs all the reads in
        ''' VorgebenLesen.
        ''' </summary>
        Public Sub New()
            VorgebenLesen()
        End Sub

    End Class

    Public Class ProgrammeStarten

#Region "Variablen"
        ''' <summary>
        ''' WithEvents lets the shared handler below react to this manager. Nothing means no
        ''' Datanorm manager is currently held.
        ''' </summary>
        Private Shared WithEvents frmManagerArtikelDatanorm As Basis.Forms.FormManager
#End Region

        ''' <summary>
        ''' Clearing the reference when the message loop ends makes the next OpenArtikelDatanormForm
        ''' call create a fresh manager instead of reusing a finished one.
        ''' </summary>
        Private Shared Sub frmManagerArtikelDatanorm_MessageLoopExit() Handles frmManagerArtikelDatanorm.MessageLoopExit
            frmManagerArtikelDatanorm = Nothing
        End Sub

        ''' <summary>
        ''' Does nothing unless the Datanorm module check passes. On the first call, a manager is
        ''' created with the given form; while that manager is still held, later calls pass the form
        ''' to its ShowForm instead.
        ''' </summary>
        Public Shared Sub OpenArtikelDatanormForm(ByVal frm As System.Windows.Forms.Form)
            If Basis.Registrierung.ModulFreigeschalten(Basis.Registrierung.Modul.Datanorm, True) Then
                If frmManagerArtikelDatanorm Is Nothing Then
                    frmManagerArtikelDatanorm = New Basis.Forms.FormManager(frm)
                Else
                    frmManagerArtikelDatanorm.ShowForm(frm)
                End If
            End If
        End Sub

    End Class
