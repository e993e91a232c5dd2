' Builds the account detail form for one address. The constructor sets up the base form's
' behaviour and stores the address and main form. On Load, LoadFormular binds the credit rating,
' supplier, e-invoice variant and billing type combo boxes before ShowAdresse displays the stored
' address. Closing the form always calls SetDataChangesToMain.
Imports BelleTra.Teile.Font
Imports System.Data.OleDb
Imports BelleTra.Teile.Fehlermeldung
Imports BelleTra.Teile.Finanzrechnen
Imports BelleTra.Teile.Texte
Imports BelleTra.Teile.Zahlen
Imports BelleTra.Teile.Umrechnung
Imports BelleTra.Adressen.Bankenauswahl
Imports BelleTra.SEPA.Import
Imports BelleTra.Adressen.Allgemein
Imports Belletra.Basis.Variables
Imports Belletra.Basis.FakturaEnums

Partial Public Class AdrDetailsKonto
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IAdrDetailForm

#Region "Declarations"

    Private m_BankAuswahlFormClosed As Boolean = True
    Private m_DatenGeladen As Boolean = False
    ''' <summary>
    ''' Backing table for the billing type combo box, filled once in LoadFormular.
    ''' </summary>
    Private dt_Faktura As New DataTable
    Private dt_XRechnungVarianten As New DataTable

#End Region

#Region "Konstruktor"

    Public Sub New(nAdresse As Adresse, nMainForm As AdrMain)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        MyBase.EvrovanFormAutoBackColorEnabled = False
        MyBase.EvrovanFormControlsEnabledSetzen = True
        ' The two buttons are kept out of the base form's automatic enabling, so their Enabled
        ' state is left as it is.
        MyBase.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnPrev)
        MyBase.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnNext)
        MyBase.EvrovanFormMouseDownEnabled = True
        MyBase.EvrovanFormMouseDownOption.MouseDownEvent = New MouseEventHandler(AddressOf Form_MouseDown)

        Me.BackColor = Color.Transparent
        ' The same buttons are also left out of the Enter-moves-focus handling.
        MyBase.EvrovanFormTabWithEnterExcludeControls.Add(btnNext)
        MyBase.EvrovanFormTabWithEnterExcludeControls.Add(btnPrev)
        cmd_AmpelBearbeiten.Visible = True
        m_Adresse = nAdresse   'verweis auf das class aus Adressehandler
        m_MainForm = nMainForm 'verweis auf form..
    End Sub
#End Region

#Region "Form"

    Private Sub AdrDetailsKonto_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        LoadFormular()
        ShowAdresse()

        ' This runs after ShowAdresse, so the button ends up visible whatever ShowAdresse did.
        cmd_AmpelBearbeiten.Visible = True
    End Sub

    ''' <summary>
    ''' This runs on every close, whatever the close reason.
    ''' </summary>
    Private Sub AdrDetailsKonto_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        SetDataChangesToMain()
    End Sub

    Private Sub LoadFormular()

        loadBonitaetsAmpel()

        loadLieferantenListe()
        LoadXRechnungVarianten()
        'Faktura
        dt_Faktura.Clear()
        ' Clear removes only rows, so these columns can be added only once per table; a second
        ' call would add duplicate column names.
        dt_Faktura.Columns.Add("Nummer", GetType(Integer))
        dt_Faktura.Columns.Add("Bezeichnung", GetType(String))
        ' The string keys are converted to Integer by the column type. Key 0 with a blank label is
        ' the empty choice.
        dt_Faktura.Rows.Add("0", " ")
        dt_Faktura.Rows.Add("1", "Bar")
        dt_Faktura.Rows.Add("2", "Rechnung")
        dt_Faktura.Rows.Add("3", "Lieferschein")
        dt_Faktura.Rows.Add("32", "PBS Direktlieferung, wandeln in RG")

        cmbFakturaTyp.DisplayMember = "Bezeichnung"
        cmbFakturaTyp.ValueMember = "Nummer"
        cmbFakturaTyp.DataSource = dt_Faktura

        'mwst-Sätze der Gegenkonten
        lblGegenKto_Halb.Text = (GlobalVar.Mwst_Halb * 100).ToString & " %"
        ' Both VAT labels show the global fractional rate times 100, formatted by ToString and
        ' followed by a percent sign.
        lblGegenKto_Voll.Text = (GlobalVar.Mwst_Voll * 100).ToString & " %"

    End Sub

    Private Sub loadBonitaetsAmpel()
        cmbBonitätsampel.DisplayMember = "Bezeichnung"
        cmbBonitätsampel.ValueMember = "Stufe"
        cmbBonitätsampel.DataSource = ObjectHandler.Bonitätsgruppen

    End Sub

    Private Sub LoadXRechnungVarianten()

        dt_XRechnungVarianten.Clear()
        dt_XRechnungVarianten.Columns.Add("Nummer", GetType(Integer))
        dt_XRechnungVarianten.Columns.Add("Bezeichnung", GetType(String))

        For Each item In System.Enum.GetValues(GetType(XRechnungErzeugenVarianteEnum))
            ' Each enum member's integer value becomes the key, and its name with underscores
            ' turned into spaces becomes the label, so a member A_B is shown as "A B".
            dt_XRechnungVarianten.Rows.Add(CInt(item), item.ToString.Replace("_", " "))
        Next

        cmb_XrechnungVariante.DisplayMember = "Bezeichnung"
        cmb_XrechnungVariante.ValueMember = "Nummer"
        cmb_XrechnungVariante.DataSource = dt_XRechnungVarianten


    End Sub


    Private Sub loadLieferantenListe()
        'lieferantenliste aus ObjectHandler
        If cmbLieferantPreisBasis.DisplayMember Is Nothing OrElse cmbLieferantPreisBasis.DisplayMember = "" Then cmbLieferantPreisBasis.DisplayMember = "Suchname"
        ' Display and value members are set only when empty, and the data source only when unset,
        ' so existing settings are kept.
        If cmbLieferantPreisBasis.ValueMember Is Nothing OrElse cmbLieferantPreisBasis.ValueMember = "" Then cmbLieferantPreisBasis.ValueMember = "Nummer"

        If cmbLieferantPreisBasis.DataSource Is Nothing Then cmbLieferantPreisBasis.DataSource = ObjectHandler.LieferantenListe

    End Sub

#End Region

#Region "Haupt"
    ''' <summary>
    ''' Shows the address stored by the constructor.
    ''' </summary>
    Private Sub ShowAdresse()
        ShowAdresse(m_Adresse)
    End Sub

#End Region


End Class
