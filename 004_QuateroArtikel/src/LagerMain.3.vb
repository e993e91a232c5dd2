' Shows and edits the stock record of one article in one store inside a partial form that is
' driven by an Artikel_Finder main form. The key of that record is the shared state m_AktHKZ,
' m_AktBestellNr and AktuellesLager. The constructor runs Init, which sets BeimLaden to True. Load
' then fills the combos and shows the data, and Shown clears BeimLaden so that later store changes
' reload the data. The Bearbeiten button switches between view and edit mode, saving when it
' leaves edit mode and creating a stock header when it enters it. The movements grid is bound one
' way for viewing and another way, with locked columns, for editing.
Option Compare Text
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Lager
Imports Quatero.Adressen.Allgemein
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Suchen
Imports Quatero.Controls
Partial Public Class LagerMain
    Inherits EvrovanForm

    ''' <summary>
    ''' Registers controls in ControlsDoNotEnabledSetzen, which keeps them out of the form-wide
    ''' enabling, as the comment on btnAuswertung says. The Enabled values set below then hold in
    ''' view and edit mode alike. Derived values such as stock, last purchase and last sale stay
    ''' disabled, and btnLagerDazu follows the Warenlogistik_Lagerführung right.
    ''' </summary>
    Private Sub FelderReadOnlySetzen()
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(tbxDisponibleMenge)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(tbxBestellteMenge)

        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(tbxLetzterEkAm)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(tbxLetzterEkZu)

        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(tbxLetzterVK)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(tbxLieferungAm)

        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(cbxLager)

        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(tbxLagerwert)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(PreisPer)
        'soll für alle Tabellenblätter freigegeben sein, und unabhängig vom Editierstatus immer lesbar sein
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnAuswertung)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnLagerDazu)
        btnLagerDazu.Enabled = ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Warenlogistik_Lagerführung)
        btnAuswertung.Enabled = True

        PreisPer.Enabled = False
        cbxLager.Enabled = True

        tbxDisponibleMenge.Enabled = False
        tbxBestellteMenge.Enabled = False
        tbxLetzterEkAm.Enabled = False
        tbxLetzterEkZu.Enabled = False
        tbxLetzterVK.Enabled = False
        tbxLieferungAm.Enabled = False
        tbxDurchEK.Enabled = False
        tbxEk.Enabled = False

        ' CType throws an InvalidCastException if globalVorgaben is not an Artikel_GlobalVar.
        btnRegal.Visible = CType(VorgabenVerwalten.globalVorgaben, Artikel_GlobalVar).InterexRegal

    End Sub

    ''' <summary>
    ''' Marks a tab caption with degree signs when the tab has content, e.g. "°Unterartikel°" when
    ''' HatUnterArtikel finds sub-articles for the current HKZ and order number. When the matching
    ''' global option is off, the caption is left as it is.
    ''' </summary>
    Private Sub TabTexteSetzen()
        If VorgabenVerwalten.globalVorgaben.Artikel_UnterArtikelAnzeigen Then
            TabLagerDaten.TabPages("tabUnterArtikel").Text = "Unterartikel"
            If Daten.SharedFunktionen.HatUnterArtikel(m_AktHKZ, m_AktBestellNr) = True Then
                TabLagerDaten.TabPages("tabUnterArtikel").Text = "°Unterartikel°"
            End If
        End If
        If VorgabenVerwalten.globalVorgaben.Artikel_RefArtikelAnzeige = True Then
            TabLagerDaten.TabPages("TabReferenzen").Text = "Referenzen"
            ' The references tab counts as filled only with a bound grid holding at least one row;
            ' an unbound grid or an empty one gives the plain caption.
            If grdReferenzen.DataSource IsNot Nothing AndAlso grdReferenzen.Rows IsNot Nothing AndAlso grdReferenzen.Rows.Count > 0 Then
                TabLagerDaten.TabPages("TabReferenzen").Text = "°Referenzen°"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the sub-article grid for the current article key, limited to AktuellesLager.
    ''' </summary>
    Private Sub grdUnterArtikelSetzen()
        Dim Controls As New Suchen.Artikel_FormularControls.ArtikelControls
        Controls.HKZ = m_AktHKZ
        Controls.BestellNummer = m_AktBestellNr
        Controls.grdUnterArtikelSetzen_Lager(grdUnterArtikel, AktuellesLager)
    End Sub

    ''' <summary>
    ''' Refills only the three store combos, so that stores added in the Lager_Vorgaben dialog
    ''' appear without rebuilding the other controls.
    ''' </summary>
    Private Sub Lager_ControlsBesetzen()
        Dim ArtikelControls As New Suchen.Artikel_FormularControls

        ArtikelControls.LagerComboSetzen(cbxLager, False)
        ArtikelControls.LagerComboSetzen(cbxUmbuchenLager, False)
        ArtikelControls.LagerComboSetzen(cbxUGSLagerAuf, False)
    End Sub


    ''' <summary>
    ''' Runs from Load. TryCast yields Nothing if the main form's subform is not an ArtikelMain, and
    ''' FelderInitialisieren and LagerbestandAbsolutSetzen read m_ArtikelMain. FelderReadOnlySetzen
    ''' comes last so its Enabled values are set after all combos are filled.
    ''' </summary>
    Private Sub ControlsBesetzen()
        m_ArtikelMain = TryCast(m_Hauptform.ArtikelBearbeitung.SubForm, ArtikelMain)
        Dim ArtikelControls As New Artikel_FormularControls

        ArtikelControls.LagerComboSetzen(cbxLager, False)

        ArtikelControls.LagerComboSetzen(cbxUmbuchenLager, False)
        ArtikelControls.LagerComboSetzen(cbxUGSLagerAuf, False)

        ArtikelControls.HändlerComboSetzen(cbxLieferant, False)
        ArtikelControls.HändlerComboSetzen(cbxUGS_VonHKZ, False)
        ArtikelControls.HändlerComboSetzen(cbxUGS_BisHKZ, False)
        ArtikelControls.HändlerComboSetzen(cbxWartungHändler, False)

        ArtikelControls.MobilerScannerComboSetzen(cbxMobilerScanner)
        ArtikelControls.KommissionComboSetzen(cbxKommissionScanner)
        ArtikelControls.KommissionComboSetzen(cbxKommission)
        ArtikelControls.KommissionComboSetzen(cbxKommission_UGS)

        ArtikelControls.PreisPerComboSetzen(PreisPer)
        ' DataSource is an Object, so Rows is resolved late-bound and expects a DataTable-like
        ' source. Setting index 0 raises SelectedIndexChanged, but BeimLaden is still True during
        ' Load, so that handler does not reload here.
        If cbxLager.DataSource IsNot Nothing Then
            If cbxLager.DataSource.Rows.Count > 0 Then
                cbxLager.SelectedIndex = 0
            End If
        End If

        ' Each option group starts on value 1, so a booking form opens with the first choice of
        ' every group selected.
        grpKostenStelleZuAb.SetSelectedValue(1)
        grpKostenStelleUGS.SetSelectedValue(1)
        grpUGSArt.SetSelectedValue(1)
        grpUGS_LagerMengen.SetSelectedValue(1)
        grpBuchungsart.SetSelectedValue(1)
        FelderReadOnlySetzen()
    End Sub

    ''' <summary>
    ''' Called by both constructors right after InitializeComponent, before any data is loaded. It
    ''' sets the booking defaults: the current time as booking date and a quantity of 1.
    ''' </summary>
    Private Sub Init()
        btnBewegungNachExcel.Visible = False
        BeimLaden = True
        Me.Debug_PrintControls = True
        tbxBuchungsDatum.EvrovanText = Now()
        tbxBuchMenge.Text = 1
        tbxLagerDispoInfo.Visible = False
        btnLagerDazu.Enabled = ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Warenlogistik_Lagerführung)
        ' Passing True still hides the purchase fields unless m_EKPreiseAnzeigen is True, because
        ' EkFelderSichtbarSetzen combines both flags.
        EkFelderSichtbarSetzen(True)
        'Bewegung ZuAb
        tbxMaterialSchein_ZuAb.Text = ""

        'Bewegung UGS
        tbxMaterialSchein_UGS.Text = ""

    End Sub

    Public Sub New()
        ' Dieser Aufruf ist für Designer erforderlich.
        InitializeComponent()
        Init()
    End Sub

    ''' <summary>
    ''' Visibility is the logical AND of the request and m_EKPreiseAnzeigen. With Sichtbar True and
    ''' the flag False, all eight controls are hidden; with Sichtbar False they are hidden whatever
    ''' the flag says.
    ''' </summary>
    Private Sub EkFelderSichtbarSetzen(Sichtbar As Boolean)
        If Sichtbar = True And m_EKPreiseAnzeigen = False Then
            Sichtbar = False
        End If
        lblDurchEK.Visible = Sichtbar
        lblEinkauf.Visible = Sichtbar

        lblLetzterEinkaufAm.Visible = Sichtbar
        lblLetzterEinkaufZu.Visible = Sichtbar
        tbxEk.Visible = Sichtbar
        tbxLetzterEkZu.Visible = Sichtbar
        tbxLetzterEkAm.Visible = Sichtbar
        tbxDurchEK.Visible = Sichtbar
    End Sub

    ''' <summary>
    ''' The constructor used by the main form. It stores the form and the purchase-price flag, takes
    ''' the current store from the main form, and starts in view mode with controls disabled.
    ''' Bearbeiten, the dispo help button and the billing, cost-center and material-slip fields are
    ''' registered as exceptions to that.
    ''' </summary>
    Public Sub New(ByVal HauptForm As Artikel_Finder, ByVal EkPreiseAnzeigen As Boolean)
        ' Dieser Aufruf ist für Designer erforderlich.

        InitializeComponent()
        Init()
        m_Hauptform = HauptForm
        m_EKPreiseAnzeigen = EkPreiseAnzeigen
        AktuellesLager = m_Hauptform.AktuellesLager
        btnBewegungNachExcel.Visible = False

        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Bearbeiten)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnDispoHilfeEinblenden)

        ' Bearbeiten is registered just above, before controls are switched off, so it stays
        ' usable for entering edit mode.
        Me.EvrovanFormContorlsEnabledOption.ControlsEnabled = False
        KstAktiv_ZuAb.Checked = False
        KstAktiv_UGS.Checked = False

        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(cbxFakturaArt_ZuAb)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(cbxKstStelle_ZuAb)

        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(cbxFakturaArt_UGS)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(cbxKstStelle_UGS)

        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(tbxMaterialSchein_UGS)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(tbxMaterialSchein_ZuAb)

        ' Runs after both cost-center checkboxes are cleared, so the cost-center booking fields
        ' are set up from the unchecked state.
        KstBuchenSetzen()
        KstBuchenSetzen_UGS()
    End Sub

    ''' <summary>
    ''' The order matters: the combos and m_ArtikelMain must exist before DatenAnzeigen reads the
    ''' selection.
    ''' </summary>
    Private Sub LagerMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        TabsVisibleSetzen()
        ControlsBesetzen()
        DatenAnzeigen(False)

    End Sub

    Private Sub cbxLager_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxLager.SelectedIndexChanged
        ' Skips the reload while the form is still loading, when filling and preselecting cbxLager
        ' would otherwise fire this handler.
        If Not BeimLaden Then
            DatenAnzeigen(True)
        End If
    End Sub

    ''' <summary>
    ''' True enables the controls, sets the status to Bearbeiten and relabels the button to
    ''' "&amp;Speichern". False first saves while the controls are still enabled, then disables them
    ''' and returns to Ansehen. The movements grid is then rebuilt to fit the new status.
    ''' </summary>
    Public Sub MaskenModusSetzen(ByVal BearbeitenZulassen As Boolean)
        If BearbeitenZulassen = True Then
            Me.EvrovanFormContorlsEnabledOption.ControlsEnabled = True  'hierüber wird auch der Edit Status gesetzt
            BearbeitungsStatus = ArtikelStatus.Bearbeiten
            Bearbeiten.Text = "&Speichern"


            tbxAktuell.Enabled = True
        Else
            Speichern()

            Me.EvrovanFormContorlsEnabledOption.ControlsEnabled = False
            BearbeitungsStatus = ArtikelStatus.Ansehen
            Bearbeiten.Text = "&Bearbeiten"
        End If

        ' Ansehen and Anlegen get the plain display binding; only Bearbeiten gets the editable
        ' binding with locked columns.
        If BearbeitungsStatus = ArtikelStatus.Ansehen _
                     OrElse BearbeitungsStatus = ArtikelStatus.Anlegen Then
            grdBewegungenBesetzen_Anzeige()
        Else
            grdBewegungenBesetzen_Bearbeiten()
        End If

    End Sub

    ''' <summary>
    ''' The button caption chooses the direction: "&amp;Bearbeiten" switches to edit mode, and
    ''' "&amp;Speichern" saves and switches back. The rights check runs first, so users without the
    ''' stock right never reach either path.
    ''' </summary>
    Private Sub Bearbeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bearbeiten.Click
        If Not ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Warenlogistik_Lagerführung) Then
            EvrovanMsgBox.Show("Sie haben nicht die Berechtigung um Lagerartikel zu bearbeiten", EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If
        MaskenModusSetzen(Bearbeiten.Text = "&Bearbeiten")
        ' After entering edit mode, LagerSatzAnlegen may change the status to Anlegen, and
        ' tbxAktuell input is booked in that status as well.
        If BearbeitungsStatus = ArtikelStatus.Bearbeiten Then
            LagerSatzAnlegen()
        End If
    End Sub

    ''' <summary>
    ''' Reads the article key and texts from the first row of ArtikelMain's SqlRe and resets every
    ''' stock field to zero or empty. If SqlRe is Nothing or has no rows, HKZ, order number and
    ''' reference stay empty strings.
    ''' </summary>
    Private Sub FelderInitialisieren()

        m_AktReferenzNr = ""
        tbxKurztext.Text = ""
        tbxArtikelIdent.Text = 0
        m_AktBestellNr = ""
        m_AktHKZ = ""
        If m_ArtikelMain.SqlRe IsNot Nothing AndAlso m_ArtikelMain.SqlRe.DataTable.Rows.Count > 0 Then
            PreisPer.Text = UtilString.NZ(m_ArtikelMain.SqlRe.DataTable.Rows(0)("PreisPer"), "")
            m_AktReferenzNr = UtilString.NZ(m_ArtikelMain.SqlRe.DataTable.Rows(0)("RevNummer"), "")
            m_AktBestellNr = UtilString.NZ(m_ArtikelMain.SqlRe.DataTable.Rows(0)("Bestellnr"), "")
            m_AktHKZ = (UtilString.NZ(m_ArtikelMain.SqlRe.DataTable.Rows(0)("HKZ"), ""))
            tbxArtikelIdent.Text = (UtilInt.NZ(m_ArtikelMain.SqlRe.DataTable.Rows(0)("Nummer"), ""))
            ' Text1 and Text2 are joined by a space, Text2 and Text3 by nothing; e.g. "Schraube",
            ' "M6" and "x20" give "Schraube M6x20".
            tbxKurztext.Text = UtilString.NZ(m_ArtikelMain.SqlRe.DataTable.Rows(0)("text1")) &
                                " " & UtilString.NZ(m_ArtikelMain.SqlRe.DataTable.Rows(0)("Text2")) &
                                UtilString.NZ(m_ArtikelMain.SqlRe.DataTable.Rows(0)("Text3"))
            TabTexteSetzen()

        End If
        tbxHKZ.Text = m_AktHKZ
        tbxBestellNr.Text = m_AktBestellNr

        tbxLagerNummer.Text = AktuellesLager

        tbxLagerFachNr.Text = ""

        tbxAbgewertetAuf.Text = 0
        tbxAktuell.Text = 0
        tbxDurchEK.Text = 0
        tbxEinkaufEinzel.Text = 0
        tbxEk.Text = 0
        tbxInventurbestand.Text = 0
        tbxLetzterEkAm.Text = ""
        tbxLetzterEkZu.Text = 0
        tbxLetzterVK.Text = 0
        Chk_IsRetoure.Checked = False
        tbx_KostenRetoure.Text = 0
        'Datenfelder
        tbxLieferungAm.EvrovanText = "01.01.1980"
        tbxMaxBestand.Text = 0
        tbxMinBestand.Text = 0
        tbxOptBestand.Text = 0
        tbxVerkaufteMenge.Text = 0
    End Sub

    ''' <summary>
    ''' Does nothing when SatzVorhandenCheck finds a record. Otherwise it adds a row to BS_Lager,
    ''' fills it, gives it a new LagerArtikelIdent from Lager_Funktionen, saves and reloads. It then
    ''' clears the fields again and puts focus on tbxAktuell, where an entry books an absolute
    ''' stock.
    ''' </summary>
    Private Sub NeuerLagerSatz()
        Dim LSatz As New LagerKopf_Satz
        If SatzVorhandenCheck() Then Exit Sub  'Wenn Ein Satz vorhanden ist dann schluss!
        BS_Lager.AddNew()

        FelderInitialisieren()

        Dim Lag As New Lager_Funktionen
        tbxLagerArtikelIdent.Text = Lag.GetLagerArtikelIdent
        Speichern()
        DatenAnzeigen(False)
        FelderInitialisieren()
        tbxAktuell.Focus()
    End Sub

    Private Sub LagerSatzAnlegen()
        ' Needs a bound BS_Lager and a store in cbxLager. NumLeer rejects an empty or zero store
        ' value, and the user is sent back to the combo.
        If BS_Lager.DataSource IsNot Nothing Then

            If UtilInt.NumLeer(cbxLager.SelectedValue) Then
                EvrovanMsgBox.Show("Bitte wählen Sie zuerst ein Lager aus", EvrovanMsgBoxStyle.ButtonOKOnly)
                cbxLager.Focus()
                Exit Sub
            End If
            AktuellesLager = cbxLager.SelectedValue
            BearbeitungsStatus = ArtikelStatus.Anlegen
            NeuerLagerSatz()
            Bearbeiten.Enabled = True
        End If
    End Sub

    Private Sub ArtikelDazu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        LagerSatzAnlegen()
    End Sub

    ''' <summary>The stores and the stock settings (Lager_Vorgaben); the store lists then show the stores added there.</summary>
    Private Sub btnLagerDazu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLagerDazu.Click
        ' The dialog is modal and owned by this form; Using disposes it once it closes.
        Using frm As New Lager_Vorgaben
            frm.ShowDialog(Me)
        End Using
        Lager_ControlsBesetzen()
    End Sub

    ''' <summary>
    ''' Clearing BeimLaden here, after Load, lets cbxLager changes reload the data from now on.
    ''' </summary>
    Private Sub LagerMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        BeimLaden = False
        DatenAnzeigen(False)
        AktuellenBestandAnzeigen(0)
    End Sub

    ''' <summary>
    ''' Books the quantity typed into tbxAktuell as the new absolute stock, but only after the user
    ''' confirms; the dialog defaults to No. The refresh below runs whether or not the booking was
    ''' made.
    ''' </summary>
    Private Sub LagerbestandAbsolutSetzen()
        Dim MsgBoxResult As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Sie beabsichtigen den Lagerbestand neu festzulegen. Diese Bestandsveränderung wird in den Bewegungen protokolliert",
                                                             EvrovanMsgBoxStyle.PictureExclamation Or EvrovanMsgBoxStyle.DefaultButtonNo,
                                                             "Bestand verändern",
                                                             "nicht ändern",
                                                             "Artikel_lager",
                                                             "Abolutbestand",
                                                             "Neuen Bestandsdaten buchen")

        If MsgBoxResult = EvrovanMsgBoxResult.EvrovanYes Then
            Dim Buchen As New Buchen(True)

            Buchen.Lager = AktuellesLager
            Buchen.HKZ = m_AktHKZ
            Buchen.BestellNr = m_AktBestellNr
            ' The purchase price is converted to a per-unit price: EK 25 with PreisPer 100 gives
            ' 0.25. An empty or zero PreisPer takes EK as it is, which also avoids dividing by
            ' zero.
            If UtilDouble.NumLeer(PreisPer.Text) Then
                Buchen.BuchEk = UtilDouble.NZ(m_ArtikelMain.EK.Text, 0)
            Else
                Buchen.BuchEk = UtilDouble.NZ(m_ArtikelMain.EK.Text, 0) / UtilDouble.NZ(PreisPer.Text, 0)
            End If

            Buchen.BuchMenge = UtilDouble.NZ(tbxAktuell.Text, 0)
            Buchen.Absolut(True)
        End If
        Binding_Refresh()
        AktuellenBestandAnzeigen(0)
    End Sub

    Private Sub tbxAktuell_TextDurchEingabeGeaendert(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxAktuell.TextDurchEingabeGeaendert
        ' Raised only by user input; in view mode the entry is ignored and nothing is booked.
        If Not BearbeitungsStatus = ArtikelStatus.Ansehen Then
            LagerbestandAbsolutSetzen()
        End If
    End Sub

    '* ### grds

    Private Sub grdBewegungInit(Optional ByVal EingabeSperren As Boolean = False)
        ' Every column name used here must be in the query result, because Columns("...") returns
        ' Nothing for an unknown name and the next member access then fails. Purchase prices are
        ' hidden without permission, and "#####0.00 €" shows 3.5 as "3.50 €".
        If (Not m_EKPreiseAnzeigen) Then
            grdBewegungen.Columns("Ek_Preis").Visible = False
        Else

            grdBewegungen.Columns("Ek_Preis").DefaultCellStyle.Format = "#####0.00 €"
        End If

        grdBewegungen.Columns("Retoure_Kosten").DefaultCellStyle.Format = "#####0.00 €"
        grdBewegungen.Columns("Zugang").DefaultCellStyle.Format = "#####0.000"
        grdBewegungen.Columns("Abgang").DefaultCellStyle.Format = "#####0.000"

        ' Footer sums are built for Zugang, Abgang and Retoure_Kosten. With "#,##0.000", 1234.5
        ' shows as 1,234.500, with separators depending on the culture.
        BewegungSummen.DataGridViewFooterCells("Zugang").SummeBilden = True
        BewegungSummen.DataGridViewFooterCells("Zugang").Style.Format = "#,##0.000"
        BewegungSummen.DataGridViewFooterCells("Abgang").SummeBilden = True
        BewegungSummen.DataGridViewFooterCells("Abgang").Style.Format = "#,##0.000"
        BewegungSummen.DataGridViewFooterCells("Retoure_Kosten").SummeBilden = True
        BewegungSummen.DataGridViewFooterCells("Retoure_Kosten").Style.Format = "#,##0.00 €"
        BewegungSummen.RefreshSummen()
        ' In edit mode, price, quantities, date, supplier and employee are locked, so only the
        ' remaining columns can be changed in the grid.
        If EingabeSperren Then
            Me.grdBewegungen.Columns("Ek_Preis").ReadOnly = True
            Me.grdBewegungen.Columns("Zugang").ReadOnly = True
            Me.grdBewegungen.Columns("Abgang").ReadOnly = True
            Me.grdBewegungen.Columns("Eingangsdatum").ReadOnly = True
            Me.grdBewegungen.Columns("Lieferanten").ReadOnly = True
            Me.grdBewegungen.Columns("Mitarbeiter").ReadOnly = True
        End If
    End Sub

    ''' <summary>
    ''' Resolves the LagerArtikelIdent from store, HKZ and order number, then binds the returned
    ''' DataTable directly. DataSource is cleared first so AutoGenerateColumns rebuilds the columns
    ''' for the new table.
    ''' </summary>
    Private Sub grdBewegungenBesetzen_Anzeige()
        Dim LksatzK As New LagerKopf_Satz
        LksatzK.Lagernummer = AktuellesLager
        LksatzK.HKZ = m_AktHKZ
        LksatzK.BestellNr = m_AktBestellNr
        Dim LagerArtId As Integer = LksatzK.GetLagerArttikelIdent
        Dim LSatzB As New LagerBewegungs_Satz
        LSatzB.LagerArtikelIdent = LagerArtId   'nur so werden alle Bewegungen zu diesem HKZBestellnr lager gefunden
        grdBewegungen.DataSource = Nothing
        grdBewegungen.AutoGenerateColumns = True
        grdBewegungen.DataSource = LSatzB.GetDT_FürAnzeige("")
        grdBewegungInit(False)
    End Sub
    ''' <summary>
    ''' Unlike the display variant, the result object is kept in m_grdDataSQLRe_Bewegung and bound
    ''' through BS_Bewegung. If it returns no DataTable, the method exits with the grid left
    ''' unbound.
    ''' </summary>
    Private Sub grdBewegungenBesetzen_Bearbeiten()
        Dim LksatzK As New LagerKopf_Satz
        LksatzK.Lagernummer = AktuellesLager
        LksatzK.HKZ = m_AktHKZ
        LksatzK.BestellNr = m_AktBestellNr
        Dim LagerArtId As Integer = LksatzK.GetLagerArttikelIdent
        Dim LSatzB As New LagerBewegungs_Satz

        LSatzB.LagerArtikelIdent = LagerArtId   'nur so werden alle Bewegungen zu diesem HKZBestellnr lager gefunden
        grdBewegungen.AutoGenerateColumns = True
        grdBewegungen.DataSource = Nothing
        BS_Bewegung.DataSource = Nothing
        m_grdDataSQLRe_Bewegung = LSatzB.GetSQLRe_FürAnzeige("")
        If m_grdDataSQLRe_Bewegung.DataTable Is Nothing Then Exit Sub
        grdBewegungen.DataSource = Nothing
        BS_Bewegung.DataSource = m_grdDataSQLRe_Bewegung.DataTable
        grdBewegungen.DataSource = BS_Bewegung.DataSource
        grdBewegungInit(True)
        ' PK comes with the edit query and is hidden, since it identifies the row and is not meant
        ' for the user.
        grdBewegungen.Columns("PK").Visible = False
    End Sub

#Region "Dispowarnfunktionen aus LagerMain"
#End Region

End Class
