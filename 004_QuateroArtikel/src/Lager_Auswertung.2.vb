' Stock evaluation form (partial class) that sets up its filter controls when constructed and lets
' buttons fill the range fields through article searches. The constructor creates the designer
' controls and then runs ControlsBesetzen, which binds every combo box before assigning default
' selections. Each search button builds a new Artikel_FormularControls helper and hands it a
' target text box, a trader combo and the selected warehouse. The template handler stores a chosen
' template name in the current user's registry.
Imports Quatero.Basis
Imports Quatero.Basis.App
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.CSV
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Excel
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Suchen
Imports Quatero.Artikel.Makros

Partial Public Class Lager_Auswertung
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''flag, dass wir gerade laden, damit er beim laden die textändr. nicht anmeckert das message...
    Private BeimLaden As Boolean = True

    ''' <summary>
    ''' Converts the warehouse combo's SelectedValue with CInt, so the combo must already be bound
    ''' by ControlsBesetzen for a real warehouse to be passed.
    ''' </summary>
    Private Sub btn_VonBestellnr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_VonBestellnr.Click

        Dim Suche As New Artikel_FormularControls
        Suche.BestellNrSuchenUndBesetzen(Me.tbx_VonBestellNr, Me.cbx_VonHKZ, CInt(cbx_VonLager.SelectedValue))


    End Sub

    ''' <summary>
    ''' Fills the upper order number field and upper trader combo, but takes the warehouse from the
    ''' lower warehouse combo.
    ''' </summary>
    Private Sub EvrovanButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EvrovanButton1.Click
        Dim Suche As New Artikel_FormularControls
        Suche.BestellNrSuchenUndBesetzen(Me.tbx_BisBestellNr, Me.cbx_BisHKZ, CInt(cbx_VonLager.SelectedValue))

    End Sub

    Private Sub btn_VonArtikelNr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_VonArtikelNr.Click
        Dim Suche As New Artikel_FormularControls
        Suche.ArtikelNrSuchenUndBesetzen(Me.tbx_VonArtikelNr, Me.cbx_VonHKZ, CInt(cbx_VonLager.SelectedValue))
    End Sub

    ''' <summary>
    ''' Writes to the upper article number field while still passing the lower warehouse combo's
    ''' value.
    ''' </summary>
    Private Sub btn_BisArtikelNr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_BisArtikelNr.Click
        Dim Suche As New Artikel_FormularControls
        Suche.ArtikelNrSuchenUndBesetzen(Me.tbx_BisArtikelNr, Me.cbx_BisHKZ, CInt(cbx_VonLager.SelectedValue))
    End Sub

    Private Sub btn_VonMatchcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_VonMatchcode.Click
        Dim Suche As New Artikel_FormularControls
        Suche.MatchcodeSuchenUndBesetzen(Me.tbx_VonMatchcode, Me.cbx_BisHKZ, CInt(cbx_VonLager.SelectedValue))
    End Sub

    Private Sub btn_BisMatchcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_BisMatchcode.Click
        Dim Suche As New Artikel_FormularControls
        Suche.MatchcodeSuchenUndBesetzen(Me.tbx_BisMatchcode, Me.cbx_BisHKZ, CInt(cbx_VonLager.SelectedValue))
    End Sub
    ''' <summary>
    ''' Only clears the main goods-group caption; no other caption is touched here.
    ''' </summary>
    Private Sub BezeichnungsTexteAnzeigen()

        bez_VonHauptWarenText.Text = ""

    End Sub
    ''' <summary>
    ''' Binding every combo first matters, because the later SelectedValue assignments can only
    ''' match entries that are already in the lists.
    ''' </summary>
    Private Sub ControlsBesetzen()

        Dim Controls As New Artikel_FormularControls
        Controls.LagerComboSetzen(cbx_VonLager)
        Controls.LagerComboSetzen(cbx_BisLager)
        Controls.HändlerComboSetzen(cbx_VonHKZ, False)
        Controls.HändlerComboSetzen(cbx_BisHKZ, False)
        Controls.LagerfachComboSetzen(cbx_VonLagerFach)
        Controls.LagerfachComboSetzen(cbx_BisLagerFach)
        Controls.HauptWarenGruppeComboSetzen(cbx_VonWarenGruppe)
        Controls.HauptWarenGruppeComboSetzen(cbx_BisWarenGruppe)
        Controls.FormVorlageComboSetzen(FormVorlage, 0)
        Controls.Lager_ListenDruckSortierungSetzen(SortierenNach)
        ' The template combo gets its data and local paths before a value is selected and
        ' VorlageSetzen runs.
        FormVorlage.evrovanDatenpfad = App.ProgPfad.DatenPfad
        FormVorlage.evrovanLokalerPfad = App.ProgPfad.LokalerPfad
        ' UtilInt.NZ turns a missing default template into 0.
        FormVorlage.SelectedValue = UtilInt.NZ(globalVorgaben.Artikel_FormularVorlage, 0)

        VorlageSetzen()


        Me.grpListenArt.SetSelectedValue(1)
        ' Clearing both SelectedValue and Text leaves the goods-group range open at both ends.
        cbx_VonWarenGruppe.SelectedValue = ""
        cbx_VonWarenGruppe.Text = ""
        cbx_BisWarenGruppe.SelectedValue = ""
        cbx_BisWarenGruppe.Text = ""
        Reihenfolge.SetSelectedValue(1)
        grpDatenquelle.SetSelectedValue(2)
        grpListenauswahl.SetSelectedValue(1)
        grpEkWahl.SetSelectedValue(1)
        ' The booking date field starts disabled, matching the unchecked "stock as of date" box.
        chkBestandZuDatum.Checked = False
        Me.tbx_Buchungsdatum.Text = "01.01.1990"
        Me.tbx_Buchungsdatum.Enabled = False

        cbx_VonLagerFach.Text = ""
        cbx_BisLagerFach.Text = ""
        Me.Zeitraum.Text = "Heute"
        Me.tbxBestand.Text = -9999
        ' Both warehouse combos default to the global main warehouse, or 0 when none is set.
        cbx_VonLager.SelectedValue = UtilInt.NZ(globalVorgaben.Hauptlager, 0)
        cbx_BisLager.SelectedValue = UtilInt.NZ(globalVorgaben.Hauptlager, 0)
        Controls.KommissionComboSetzen(cbxKommission)
    End Sub
    ''' <summary>
    ''' wird aufgerufen, wenn der Vorlagencode verändert wird - damit wird er in der Registry gespeichert
    ''' </summary>
    Private Sub FormVorlage_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Opens a registry helper under HKEY_CURRENT_USER, so the stored template is kept per
        ' user.
        Dim Registry As New Quatero.Basis.Registry.RegistryStr(RegistrySection.HKEY_CURRENT_USER)

        ' When the template text counts as empty, the user is warned and the method returns before
        ' saving, so the last stored template stays.
        If UtilInt.NumLeer(FormVorlage.Text) Then
            EvrovanMsgBox.Show("Es wurde keine Vorlage gewählt - Druckausgabe nicht möglich")
            Exit Sub
        End If

        'immer aktuelle vorlage in die registry
        Registry.SaveSetting("DruckVorlage", FormVorlage.Text)
    End Sub

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Must follow InitializeComponent, because ControlsBesetzen works on the controls created
        ' there.
        ControlsBesetzen()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

End Class
