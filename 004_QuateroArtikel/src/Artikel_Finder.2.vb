' Sets up an article search and editing form in one of several mask modes, giving each mode its
' own registry keys for the saved splitter and grid layouts. All three constructors run the
' mode-only constructor first, which builds the controls, reads the mask type from the global
' defaults and applies the storage keys. The other two then switch the display type to include
' deleted articles and store either the caller's HKZ and order number or an OK callback. The
' shared Create functions build a new instance, keep it in the shared m_Artikel_Finder field and
' return it.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Controls
Imports Quatero.Basis.Registry
Imports Quatero.Artikel.Suchen
Imports Quatero.Basis.FormsCore
Imports Quatero.Artikel.Daten
Partial Public Class Artikel_Finder
    Inherits Quatero.Basis.Forms.EvrovanForm

    Private WithEvents TimerEingabe As New Timer
    Private Property AsyncSuche As Boolean = True

    Public Enum ArtikelFinderStatus
        Ansehen
        Bearbeiten
    End Enum
    Public Property BearbeitungsStatus As ArtikelFinderStatus = ArtikelFinderStatus.Ansehen
    Public Property MaskenModus As ArtikelMaskenModus = ArtikelMaskenModus.Finder_Artikelbearbeitung
    Private Property m_NeuerSuchVorgang As Boolean
    Public m_SucheGleichStarten As Boolean = False
#Region " Declarations "
    Public Delegate Sub ArtikelFinderOKCallBack(ByVal HKZ As String, ByVal BestellNr As String, ByVal EKPreis As Double, ByVal VKPreis As Double)
    ''' <summary>
    ''' The upper bound is 14, so the array holds 15 search option strings.
    ''' </summary>
    Private m_SuchOptionen(14) As String
    ''' <summary>
    ''' Storing a value also rewrites the status line, and the wording depends on MaskenModus, so
    ''' the mode should be set before this property is assigned.
    ''' </summary>
    Private Property HändlerBereich As String
        Get
            Return m_HändlerBereich
        End Get
        Set(ByVal Value As String)
            m_HändlerBereich = Value
            If MaskenModus = ArtikelMaskenModus.Finder_Artikelbearbeitung Then
                StatusAnzeigen("Artikelbearbeitung - Hier legen Sie neue Artikel an, bearbeiten bestehende oder erhalten detailierte Informationen. Aktuell gewählter Händlerbreich: " & m_HändlerBereich, False)
            Else
                StatusAnzeigen("Artikel suchen. Bitte wählen Sie Ihren Artikel. Aktuell gewählter Händlerbreich: " & m_HändlerBereich, False)
            End If
        End Set
    End Property
    Public Property EkPreiseAnzeigen As Boolean
    Public Property ArtikelDatenInFormAnzeigen As Boolean = True
    Public Property Artikel_MaxInSuchListe As Integer
    ''' <summary>
    ''' Takes the main warehouse from the global defaults, with 1 given to UtilInt.NZ as the
    ''' fallback. The CType cast throws if globalVorgaben is not an Artikel_GlobalVar.
    ''' </summary>
    Public Property AktuellesLager As Integer = UtilInt.NZ(CType(globalVorgaben, Artikel_GlobalVar).Hauptlager, 1)
    ''' <summary>
    ''' Each key is a prefix, then the mode's enum name, then "_Makro" when MakroAnz is checked. For
    ''' example, Finder_Dialog with MakroAnz checked gives "ArtikelFinderHaupt_Finder_Dialog_Makro".
    ''' Each mode and macro combination therefore keeps its own saved layout.
    ''' </summary>
    Private Sub MaskenSpeicherModusSetzen(ByVal MaskenModus As ArtikelMaskenModus)
        Dim ModusStringMakro = ""
        If MakroAnz.Checked Then ModusStringMakro = "_Makro"
        Me.HauptContainer.EvrovanSCSplitterRegistryKey = "ArtikelFinderHaupt_" & System.Enum.GetName(GetType(ArtikelMaskenModus), MaskenModus) & ModusStringMakro
        Me.SplitContainer1.EvrovanSCSplitterRegistryKey = "ArtikelFinderGrid_" & System.Enum.GetName(GetType(ArtikelMaskenModus), MaskenModus) & ModusStringMakro
        Me.m_grdHändler.EvrovanDGVRegistryKey = "Artikel_Finder_grdHändler_" & System.Enum.GetName(GetType(ArtikelMaskenModus), MaskenModus) & ModusStringMakro
        Me.grdArtikel.EvrovanDGVRegistryKey = "Artikel_Finder_grdArtikel_" & System.Enum.GetName(GetType(ArtikelMaskenModus), MaskenModus) & ModusStringMakro

        ' Only the dialog and table modes also save window position and size, fill the subform
        ' with "Artikel" and hide the menu.
        If MaskenModus = ArtikelMaskenModus.Finder_Dialog Or MaskenModus = ArtikelMaskenModus.Finder_Tabelle Then
            Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize
            Subform_Besetzen("Artikel")
            Me.Menue.Visible = False
        End If
    End Sub

    Private TelNr As String
    Private Sub InitSuche()

    End Sub
#End Region
    ''' <summary>
    ''' The chained constructor first resets m_AufrufHKZ and m_AufrufBestellNr to "", so the values
    ''' given here must be assigned after it returns.
    ''' </summary>
    Public Sub New(ByVal Hkz As String, ByVal BestellNummer As String, Optional ByVal MaskenModus As ArtikelMaskenModus = ArtikelMaskenModus.Finder_Artikelbearbeitung)
        Me.New(MaskenModus)
        m_Anzeigeart = Daten.ArtikelSuche.AnzeigeArtArtikel.AuchGelöschte
        m_AufrufHKZ = Hkz
        m_AufrufBestellNr = BestellNummer
        Call InitSuche()
    End Sub
    Public Sub New(ByVal OKCallBack As ArtikelFinderOKCallBack, ByVal MaskenModus As ArtikelMaskenModus)
        Me.New(MaskenModus)

        ' The form's Name becomes the mode's enum name, for example "Finder_Tabelle".
        Me.Name = System.Enum.GetName(GetType(ArtikelMaskenModus), MaskenModus)

        m_Anzeigeart = Daten.ArtikelSuche.AnzeigeArtArtikel.AuchGelöschte
        m_OKCallBack = OKCallBack
        Call InitSuche()
    End Sub
    Public Sub New(Optional ByVal MaskenModus As ArtikelMaskenModus = ArtikelMaskenModus.Finder_Artikelbearbeitung)
        MyBase.New()
        InitializeComponent()
        Me.m_MaskenArt = globalVorgaben.Artikel_MaskenArt
        Me.MaskenModus = MaskenModus
        m_AufrufHKZ = ""
        m_AufrufBestellNr = ""
        Me.ArtikelDatenInFormAnzeigen = True
        m_grdHändler = Me.ctlHändlerGrid.grdHändler
        Call InitSuche()
        Call MaskenSpeicherModusSetzen(MaskenModus)
    End Sub


    ''' <summary>
    ''' Each call replaces the shared m_Artikel_Finder with a new instance, so earlier references
    ''' stay separate from the stored one.
    ''' </summary>
    Public Shared Function Create(ByVal HKZ As String, ByVal BestellNr As String) As Artikel_Finder
        Dim Modus As ArtikelMaskenModus = ArtikelMaskenModus.Finder_Artikelbearbeitung
        m_Artikel_Finder = New Artikel_Finder(HKZ, BestellNr, Modus)

        Create = m_Artikel_Finder
        Return m_Artikel_Finder
    End Function

    ''' <summary>
    ''' In the shown code this builds the same article-editing finder as the parameterless Create.
    ''' </summary>
    Public Shared Function Create_Lager() As Artikel_Finder
        Dim Modus As ArtikelMaskenModus = ArtikelMaskenModus.Finder_Artikelbearbeitung

        m_Artikel_Finder = New Artikel_Finder(Modus)

        Return m_Artikel_Finder
    End Function

    Public Shared Function Create() As Artikel_Finder
        Dim Modus As ArtikelMaskenModus = ArtikelMaskenModus.Finder_Artikelbearbeitung

        m_Artikel_Finder = New Artikel_Finder(Modus)

        Return m_Artikel_Finder
    End Function

    ''' <summary>
    ''' Hides the alignment, collapse, add-dealer, add-article, OK and cancel controls. It also
    ''' keeps window position and size saving and sets the splitter save option of both containers
    ''' to 0.
    ''' </summary>
    Private Sub FinderAnzeigeSetzen()
        Ausrichtung.Visible = False
        Einklappen.Visible = False
        Me.HändlerDazu.Visible = False
        Me.ArtikelDazu.Visible = False
        Me.ArtikelDazu_a.Visible = False
        Me.OK.Visible = False
        Me.Abbrechen.Visible = False
        Ausrichtung.Visible = False
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize
        Me.HauptContainer.EvrovanSCSplitterSaveOption = 0
        Me.SplitContainer1.EvrovanSCSplitterSaveOption = 0
    End Sub

End Class
