' Drives the stock pages of the article window: switching tabs loads only the selected page, and
' the booking, transfer and UGS buttons build a Buchen or Schnittstellen object from the form
' fields and then refresh the displayed stock. All handlers share the current store
' (AktuellesLager), the current HKZ and order number, the BeimLaden flag and the global settings
' from VorgabenVerwalten. While BeimLaden is set, several handlers skip their refresh. Option
' Compare Text makes string comparisons here case-insensitive, including the tab-name checks in
' LagerFocusSetzen and TabDatenAnzeigen.
Option Compare Text

#Region "Imports "

Imports Quatero.Basis.Forms
Imports Quatero.Basis.IxmeTo
Imports Quatero.Lager
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Suchen
Imports System.Data.SqlClient
Imports Quatero.Artikel.Utilities
Imports Quatero.Basis.Datentypen

#End Region

Partial Public Class LagerMain
    Inherits EvrovanForm

#Region "Neuer Code"

    ''' <summary>
    ''' Resets the UGS page to a base state and then shows the extra controls the chosen UGS type
    ''' needs. Types 1, 2 and 5 need nothing extra. Types 3 and 4 need a target store. Types 6 and 7
    ''' need HKZ and order-number ranges, and type 7 also needs the quantity option group.
    ''' </summary>
    Private Sub UGSAnzeigeSetzen()
        ' The date field is overwritten with the current date and time on every refresh, so a date
        ' the user entered earlier is lost when the type changes.
        tbxUGSDatum.Text = Now()
        lblVonLager.Visible = False
        lblAufLager.Visible = False
        cbxUGSLagerAuf.Visible = False
        cbxUGS_VonHKZ.Visible = False
        cbxUGS_BisHKZ.Visible = False
        tbxUGS_VonBestellNr.Visible = False
        tbxUGS_BisBestellNr.Visible = False
        grpUGS_LagerMengen.Visible = False

        lblUGS_VonBestellNr.Visible = False
        lblUGS_VonHKZ.Visible = False

        ' Cases without statements leave all optional controls hidden.
        Select Case grpUGSArt.GetSelectedValue()
            Case 1
            Case 2
            Case 3
                lblAufLager.Visible = True
                lblAufLager.Text = "Auf"
                cbxUGSLagerAuf.Visible = True
            Case 4
                lblAufLager.Visible = True
                lblAufLager.Text = "Auf"
                cbxUGSLagerAuf.Visible = True
            Case 5
            Case 6 'Bestände für Händler in einer Datei
                lblVonLager.Visible = True : lblVonLager.Text = "Für"
                lblAufLager.Visible = True : lblAufLager.Text = "Bis"
                cbxUGS_VonHKZ.Visible = True
                cbxUGS_BisHKZ.Visible = True
                tbxUGS_VonBestellNr.Visible = True
                tbxUGS_BisBestellNr.Visible = True
                lblUGS_VonBestellNr.Visible = True
                lblUGS_VonHKZ.Visible = True
            Case 7
                lblVonLager.Visible = True : lblVonLager.Text = "Für"
                lblAufLager.Text = "Bis"
                cbxUGS_VonHKZ.Visible = True
                cbxUGS_BisHKZ.Visible = True
                tbxUGS_VonBestellNr.Visible = True
                tbxUGS_BisBestellNr.Visible = True
                grpUGS_LagerMengen.Visible = True
                lblUGS_VonBestellNr.Visible = True
                lblUGS_VonHKZ.Visible = True
        End Select

        ' The search buttons follow their text boxes, so they only appear for types 6 and 7.
        btn_UGS_VonBestellnr.Visible = tbxUGS_VonBestellNr.Visible
        btn_UGS_BisBestellnr.Visible = tbxUGS_BisBestellNr.Visible
    End Sub

    ''' <summary>
    ''' Moves the focus to the entry field that fits the settings. It acts only when the form is not
    ''' loading and either NachSuchenBuchen is set or the selected tab is Zu/Ab, Inventur or
    ''' Umbuchen. The settings are tried in order: Erstaufnahme opens Bestand, Inventur opens
    ''' Inventur, and otherwise the booking fields are used only if their tab is already open.
    ''' </summary>
    Private Sub LagerFocusSetzen()
        'Erst mal weg setzen, wenn Bereich auf anderen Reitern ist wird der Bestand sowieso angezeigt
        'Wenn Erstaufnahme und Bestandsbuchung gesperrt, dann Fuzu auf Bestand
        'Wenn Erstaufnahme gesperrt ist, aber Inventur und Bestandsbuchung frei sind, wird Inventur nach dem Suchen angezeigt
        If BeimLaden = False AndAlso (VorgabenVerwalten.globalVorgaben().NachSuchenBuchen _
                Or (Not (TabLagerDaten.SelectedTab.Name <> TabZuAb.Name AndAlso TabLagerDaten.SelectedTab.Name <> TabInventur.Name) _
                OrElse TabLagerDaten.SelectedTab.Name = TabUmbuchen.Name)) Then
            ' Only the first setting that matches applies, so with both Erstaufnahme and Inventur
            ' enabled, focus always goes to Bestand.
            If VorgabenVerwalten.globalVorgaben().LagerErstaufnahme Then
                'Fokus auf Bestand setzen
                If TabLagerDaten.SelectedTab.Name <> TabBestand.Name Then TabLagerDaten.SelectedTab = TabBestand
                ' The form is switched with MaskenModusSetzen(True) only when it is not already in
                ' Bearbeiten status, before the field gets focus.
                If BearbeitungsStatus <> ArtikelStatus.Bearbeiten Then MaskenModusSetzen(True)
                tbxAktuell.SelectAll() : tbxAktuell.Focus()

            ElseIf VorgabenVerwalten.globalVorgaben().Artikel_Inventur Then
                'Fokus auf Inventur setzen
                If TabLagerDaten.SelectedTab.Name <> TabInventur.Name Then TabLagerDaten.SelectedTab = TabInventur
                If BearbeitungsStatus <> ArtikelStatus.Bearbeiten Then MaskenModusSetzen(True)
                tbxInventurbestand.SelectAll() : tbxInventurbestand.Focus()
            Else
                'Bestandsbuchungen immer auf der Zu / Abgang Seite
                'Umbuchen auf der Umbuchen Seite
                If TabLagerDaten.SelectedTab.Name = TabZuAb.Name Then
                    'Fokus auf Buchen setzen
                    If BearbeitungsStatus <> ArtikelStatus.Bearbeiten Then MaskenModusSetzen(True)
                    tbxBuchMenge.SelectAll() : tbxBuchMenge.Focus()
                Else
                    ' If neither booking tab is open, nothing is focused. For example, with only
                    ' NachSuchenBuchen set and the Bewegung tab open, focus stays where it was.
                    If TabLagerDaten.SelectedTab.Name = TabUmbuchen.Name Then
                        'Fokus auf Buchen setzen
                        If BearbeitungsStatus <> ArtikelStatus.Bearbeiten Then MaskenModusSetzen(True)
                        tbxUmbuchenMenge.SelectAll() : tbxUmbuchenMenge.Focus()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads data only for the tab that is now selected, so hidden tabs are filled when they are
    ''' opened, not in advance.
    ''' </summary>
    Private Sub TabDatenAnzeigen()
        ' The Excel button is hidden first, and only the Bewegung branch shows it again.
        btnBewegungNachExcel.Visible = False

        ' When reference display is enabled, references and texts are reloaded on every tab
        ' change, whichever tab is selected.
        If VorgabenVerwalten.globalVorgaben().Artikel_RefArtikelAnzeige Then
            grdReferenzenSetzen()
            TabTexteSetzen()
        End If

        Select Case TabLagerDaten.SelectedTab.Name
            Case TabBewegung.Name
                ' Viewing and creating use the display variant of the movement grid, and every
                ' other status uses the editable variant.
                If BearbeitungsStatus = ArtikelStatus.Ansehen _
                    OrElse BearbeitungsStatus = ArtikelStatus.Anlegen Then
                    grdBewegungenBesetzen_Anzeige()
                Else
                    grdBewegungenBesetzen_Bearbeiten()
                End If
                btnBewegungNachExcel.Visible = True
            Case TabZuAb.Name
                ' The unit purchase price is EK divided by the price unit. For example, EK 25 with
                ' PreisPer 10 gives 2.5. With an empty price unit, EK is taken as it is.
                If Not UtilDouble.NumLeer(PreisPer.Text) Then
                    tbxEinkaufEinzel.EvrovanText = UtilDouble.NZ(m_ArtikelMain.EK.Text, 0) / UtilDouble.NZ(PreisPer.Text, 0)
                Else
                    tbxEinkaufEinzel.EvrovanText = UtilDouble.NZ(m_ArtikelMain.EK.Text, 0)
                End If
                ' The supplier is preset to the current HKZ.
                cbxLieferant.SelectedValue = Me.m_AktHKZ
            Case TabUmbuchen.Name
                ' The transfer date is set to now each time the tab is opened.
                tbxUmbuchenDatum.EvrovanText = Now()
            Case TabBestandInLager.Name
                grdLagerBestandSetzen()
            Case TabVerplant.Name
                grdVerplantSetzen()
            Case tabUnterArtikel.Name
                grdUnterArtikelSetzen()
            Case TabBestellungen.Name
                grdBestellungenSetzen()
            Case TabUGS.Name
                UGSAnzeigeSetzen()
            ' Nothing extra is needed here, because the reference grid is already handled above
            ' when the setting is on.
            Case TabReferenzen.Name
        End Select

    End Sub

    ''' <summary>
    ''' Every tab change goes through TabDatenAnzeigen, so new tabs need a Case there to get data.
    ''' </summary>
    Private Sub TabLagerDaten_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabLagerDaten.SelectedIndexChanged
        TabDatenAnzeigen()
    End Sub


    ''' <summary>
    ''' Returns True unless the entered EK lies outside the allowed band around EK_VorBuchung and
    ''' the user declines. With EK_VorBuchung 10 and a maximum deviation of 20, the band is 8 to 12.
    ''' An EK of 13 gives a deviation of 100*13/10-100 = 30%, which triggers the question.
    ''' </summary>
    Private Function EinkaufspreisPrüfen(Ek As Double) As Boolean
        EinkaufspreisPrüfen = True
        ' The check is skipped, and the price accepted, when either the allowed deviation or the
        ' previous EK is empty.
        If Not UtilDouble.NumLeer(VorgabenVerwalten.globalVorgaben().Lager_MaxBuchungsAbweichung) And Not UtilDouble.NumLeer(Me.EK_VorBuchung) Then
            If Ek > Me.EK_VorBuchung * (1 + (VorgabenVerwalten.globalVorgaben().Lager_MaxBuchungsAbweichung / 100)) Or Ek < Me.EK_VorBuchung - (Me.EK_VorBuchung * (VorgabenVerwalten.globalVorgaben().Lager_MaxBuchungsAbweichung / 100)) Then
                Dim Abw As Double
                If Ek > Me.EK_VorBuchung Then
                    ' The deviation is shown as a percentage of the previous EK, rounded to two
                    ' decimals. Prices below give 100 minus the ratio, for example EK 7 against 10
                    ' gives 30%.
                    Abw = UtilDouble.SetNachkomma(100 * Ek / Me.EK_VorBuchung - 100, 2)
                Else
                    Abw = UtilDouble.SetNachkomma(100 - 100 * Ek / Me.EK_VorBuchung, 2)
                End If
                ' Only the Yes button accepts the price. Any other answer returns False, and the
                ' booking is cancelled.
                EinkaufspreisPrüfen = EvrovanMsgBox.Show("Achtung - Der von Ihnen eingegebene Ek weicht um " & Abw & "% vom durchschnittlichen EK ab", EvrovanMsgBoxStyle.ButtonYesNo, "Preisabweichnung aktzepzieren und buchen", "Abbrechen", "Achtung - Preisabweichung") = EvrovanMsgBoxResult.EvrovanYes
            End If
        End If
    End Function

    ''' <summary>
    ''' Books a receipt or issue for the current article in the current store. Optional cost-center
    ''' data is checked first, then the form fields are copied into Buchen, and the booking is
    ''' written only if the price check passes.
    ''' </summary>
    Private Sub btnBuchen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuchen.Click
        Dim Buch As New Buchen(AktuellesLager, Me.m_AktHKZ, Me.m_AktBestellNr, True)

        ' Option 1 is a receipt, and any other value is treated as an issue.
        If grpBuchungsart.GetSelectedValue = 1 Then
            Buch.BuchungsArt = Buchen.BuchArt.Zugang
        Else
            Buch.BuchungsArt = Buchen.BuchArt.Abgang
        End If

        'Umbuchungseinträge in KStDaten hinzufügen
        If KstAktiv_ZuAb.Checked Then

            ' With cost-center booking active, both the project number and the cost center are
            ' required. A missing value leaves the handler before anything is booked.
            If UtilString.IsStringLeer(cbxFakturaArt_ZuAb.Text) Then
                EvrovanMsgBox.Show("Bitte geben Sie eine Projekt / Regie Nummer an, oder enfernen Sie den Haken 'aktiv' bei der Kostenstellenbuchung", EvrovanMsgBoxStyle.ButtonOKOnly) : Exit Sub
            End If
            If UtilString.IsStringLeer(cbxKstStelle_ZuAb.Text) Then
                EvrovanMsgBox.Show("Bitte geben Sie eine Kostenstelle an, oder enfernen Sie den Haken 'aktiv' bei der Kostenstellenbuchung", EvrovanMsgBoxStyle.ButtonOKOnly) : Exit Sub
            End If

            Buch.ProjektNummer = cbxFakturaArt_ZuAb.Text
            Buch.Kostenstelle = cbxKstStelle_ZuAb.Text
            Buch.ArtikelBeschreibung = "Materialschein: " & tbxMaterialSchein_ZuAb.Text

            ' Option 1 marks a project (P), and everything else a Regie (R).
            If grpKostenStelleZuAb.GetSelectedValue = 1 Then
                Buch.ProjektArt = "P"
            Else
                Buch.ProjektArt = "R"
            End If
        End If

        Buch.BuchMenge = UtilDouble.NZ(tbxBuchMenge.Text)
        Buch.Lieferanten = cbxLieferant.SelectedValue
        Buch.BuchEk = UtilDouble.NZ(tbxEinkaufEinzel.Text)
        Buch.BuchDatum = UtilDate.NZ(tbxBuchungsDatum.Text, "00:00:00")
        Buch.LieferscheinNr = UtilString.NZ(tbxLieferscheinnummer.Text)
        Buch.Retoure = Chk_IsRetoure.Checked
        Buch.Retoure_Kosten = tbx_KostenRetoure.Text
        Buch.Kommission = UtilString.NZ(cbxKommission.Text)
        Buch.LagerBuchen = True
        Buch.AbgangsOrt = "Lager"

        ' A declined price deviation stops only the booking. The refresh and field resets below
        ' still run.
        If EinkaufspreisPrüfen(Buch.BuchEk) = True Then
            Buch.Buchen(False)
        Else
            MsgBox("Buchen abgebrochen")
        End If
        ' The stock display is refreshed whether the booking ran or was cancelled.
        AktuellenBestandAnzeigen(0)
        tbxEinkaufGesamt.Text = 0 'Sonst wird immer für die nächste Buchung auch die Durchschnittpreise aufgezählt
        ' The quantity is reset to 1 for the next booking.
        tbxBuchMenge.Text = 1
        'Wenn Focus setzen, dann fokus auf HKZ Feld
        If BeimLaden = False AndAlso VorgabenVerwalten.globalVorgaben().NachSuchenBuchen Then
            ' For a fast sequence of search and booking, focus returns to the search field of the
            ' main form.
            m_Hauptform.SuchBegriff.SelectAll() : m_Hauptform.SuchBegriff.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Lists all movements of the current store that carry the given delivery note number, together
    ''' with HKZ and order number from LagerKopf. The result is shown in a modal table dialog.
    ''' </summary>
    Private Sub LieferscheineAnzeigen(LieferscheinNummer As String)
        Dim vVar As String = "SELECT LagerKopf.HKZ, LagerKopf.BestellNr, LagerBewegungsDaten.Lagernummer, LagerBewegungsDaten.Kommission, LagerBewegungsDaten.EK_PREIS, LagerBewegungsDaten.Eingangsdatum, LagerBewegungsDaten.Zugang, LagerBewegungsDaten.Abgang, LagerBewegungsDaten.Gebucht, LagerBewegungsDaten.Lieferanten, LagerBewegungsDaten.LieferscheinNr, LagerBewegungsDaten.LieferGrp "
        vVar += " FROM LagerBewegungsDaten INNER JOIN LagerKopf ON LagerBewegungsDaten.LagerArtikelIdent = LagerKopf.LagerArtikelIdent "
        ' Single quotes in the number are doubled so it stays one SQL string literal, for example
        ' O'X becomes 'O''X'. The store number is inserted directly as a number.
        vVar += " WHERE LagerBewegungsDaten.LagerNummer=" & Me.AktuellesLager & " AND LagerBewegungsDaten.LieferscheinNr='" & Replace(UtilString.NZ(LieferscheinNummer), "'", "''") & "'"

        Dim rData As New DataTable
        ' The empty DataTable created above is replaced by the one GetData returns.
        rData = Utilities.Artikel_GlobalVar.SqlConnector.GetData(vVar)
        Dim Form As New FormData(rData, False, "Quatero")
        Form.ShowDialog()
    End Sub

    ''' <summary>
    ''' Searches the delivery notes for the number in the Zu/Ab page.
    ''' </summary>
    Private Sub btnLSSuchen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLSSuchen.Click
        LieferscheineAnzeigen(tbxLieferscheinnummer.Text)
    End Sub

    'Beim umbuchen müssen wir schauen, dass das Abgangslager <> zuGangslaer ist
    Private Sub btnUmbuchen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUmbuchen.Click
        ' Compares the target store with the store selected in cbxLager. Both values go through
        ' UtilInt.NZ before the comparison.
        If UtilInt.NZ(cbxUmbuchenLager.SelectedValue) <> UtilInt.NZ(cbxLager.SelectedValue) Then
            Dim Buch As New Buchen(AktuellesLager, Me.m_AktHKZ, Me.m_AktBestellNr, True)

            ' A transfer carries only quantity and date, with no supplier, price, delivery note or
            ' commission.
            Buch.BuchMenge = UtilDouble.NZ(tbxUmbuchenMenge.Text)
            Buch.Lieferanten = ""
            Buch.BuchEk = 0
            Buch.BuchDatum = UtilDate.NZ(tbxUmbuchenDatum.Text, "00:00:00")
            Buch.LieferscheinNr = ""
            Buch.Kommission = ""
            Buch.LagerBuchen = True
            Buch.AbgangsOrt = "Lager"

            ' The confirmation appears only when Umbuchen returns True. The displays below are
            ' refreshed in either case.
            If Buch.Umbuchen(UtilInt.NZ(cbxUmbuchenLager.SelectedValue)) Then EvrovanMsgBox.Show("Mengen wurde umgebucht", EvrovanMsgBoxStyle.ButtonOKOnly)
            AktuellenBestandAnzeigen(0)
            'Nicht nur Hauptlager, da wenn gleicher BEstand, sonst wird bei falschem Lager abgezogen
            AktuellenBestandAnzeigen(UtilInt.NZ(cbxUmbuchenLager.SelectedValue))
            'Wenn Focus setzen, dann fokus auf HKZ Feld
            If BeimLaden = False AndAlso VorgabenVerwalten.globalVorgaben().NachSuchenBuchen Then
                m_Hauptform.SuchBegriff.SelectAll() : m_Hauptform.SuchBegriff.Focus()
            End If
        Else
            ' Same source and target store: nothing is booked, and focus returns to the target
            ' selection.
            EvrovanMsgBox.Show("Sie drüfen beim Umbuchen nicht das gleiche Lager angegeben.", 30000)
            cbxUmbuchenLager.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Any user edit in the five stock-limit and location fields marks the stock data as changed.
    ''' </summary>
    Private Sub tbxMinBestand_TextDurchEingabeGeaendert(sender As Object, e As EventArgs) Handles tbxMinBestand.TextDurchEingabeGeaendert, tbxOptBestand.TextDurchEingabeGeaendert, tbxMaxBestand.TextDurchEingabeGeaendert, tbxVerkaufteMenge.TextDurchEingabeGeaendert, tbxLagerFachNr.TextDurchEingabeGeaendert
        LagerDatenGeändert = True
    End Sub

    Private Sub cbxUmbuchenLager_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxUmbuchenLager.SelectedIndexChanged
        ' Shows the stock of the newly chosen target store. This is skipped while loading so the
        ' form setup does not trigger it.
        If Not BeimLaden Then AktuellenBestandAnzeigen(UtilInt.NZ(cbxUmbuchenLager.SelectedValue))
    End Sub

    ''' <summary>
    ''' Fills the UGS table. EinleseModus books only when this returns True.
    ''' </summary>
    Private Function UGSDateiEinlesen() As Boolean
        Dim lUgs As New UGS
        Return lUgs.UGSTabelleFuellen
    End Function

    Private Function UGSDateiSollEingelesenWerden() As Boolean
        ' Types 6 and 7 create files. Every other type value reads a file.
        Return Not UtilInt.NZ(grpUGSArt.GetSelectedValue) = 6 AndAlso Not UtilInt.NZ(grpUGSArt.GetSelectedValue) = 7
    End Function

    'Hier wird die UGS-Datei eingelesen
    Private Sub EinleseModus()
        ' Nothing is booked and nothing is refreshed unless the UGS table could be filled.
        If UGSDateiEinlesen() Then
            Dim Buch As New Buchen(AktuellesLager, True)
            ' An empty date field falls back to the current date and time.
            Buch.BuchDatum = UtilDate.NZ(tbxUGSDatum.Text, Now())
            Buch.LieferscheinNr = UtilString.NZ(tbxLieferscheinnummer_UGS.Text)
            Buch.Kommission = UtilString.NZ(cbxKommission_UGS.Text)

            If KstAktiv_UGS.Checked Then
                ' Same cost-center checks as for a single booking, but on the UGS controls. A
                ' missing value leaves before any booking.
                If UtilString.IsStringLeer(cbxFakturaArt_UGS.Text) Then EvrovanMsgBox.Show("Bitte geben Sie eine Projekt / Regie Nummer an, oder enfernen Sie den Haken 'aktiv' bei der Kostenstellenbuchung", EvrovanMsgBoxStyle.ButtonOKOnly) : Exit Sub
                If UtilString.IsStringLeer(cbxKstStelle_UGS.Text) Then EvrovanMsgBox.Show("Bitte geben Sie eine Kostenstelle an, oder enfernen Sie den Haken 'aktiv' bei der Kostenstellenbuchung", EvrovanMsgBoxStyle.ButtonOKOnly) : Exit Sub

                Buch.ProjektNummer = cbxFakturaArt_UGS.Text
                Buch.Kostenstelle = cbxKstStelle_UGS.Text
                Buch.ArtikelBeschreibung = "Materialschein: " & tbxMaterialSchein_UGS.Text

                If grpKostenStelleUGS.GetSelectedValue = 1 Then
                    Buch.ProjektArt = "P"
                Else
                    Buch.ProjektArt = "R"
                End If
            End If

            ' Type 1 books receipts and type 2 issues. Type 3 moves stock from the current store
            ' to the target store as a receipt and an issue. Type 4 routes the same move through
            ' the main store in four bookings. Type 5 books absolute quantities.
            Select Case grpUGSArt.GetSelectedValue()
                Case 1
                    Buch.ArtikelUgsBuchen(Buchen.BuchArt.Zugang, 0)
                Case 2
                    Buch.ArtikelUgsBuchen(Buchen.BuchArt.Abgang, 0)
                Case 3
                    Buch.ArtikelUgsBuchen(Buchen.BuchArt.Zugang, CInt(cbxUGSLagerAuf.SelectedValue))
                    Buch.ArtikelUgsBuchen(Buchen.BuchArt.Abgang, AktuellesLager)
                Case 4
                    ' The main store must be set and must differ from both the current and the
                    ' target store. Otherwise only a message is shown and nothing is booked.
                    If Not UtilInt.NumLeer(VorgabenVerwalten.globalVorgaben().Hauptlager) Then
                        If VorgabenVerwalten.globalVorgaben().Hauptlager = AktuellesLager OrElse VorgabenVerwalten.globalVorgaben().Hauptlager = cbxUGSLagerAuf.SelectedValue Then
                            EvrovanMsgBox.Show("Wenn Sie Buchungen über das Hauptlager vornehmen möchten, dann darf das Hauptlager weder das aktuelle noch das 'Auf Lager' sein", EvrovanMsgBoxStyle.ButtonOKOnly)
                        Else
                            Buch.ArtikelUgsBuchen(Buchen.BuchArt.Abgang, AktuellesLager)
                            Buch.ArtikelUgsBuchen(Buchen.BuchArt.Zugang, VorgabenVerwalten.globalVorgaben().Hauptlager)
                            Buch.ArtikelUgsBuchen(Buchen.BuchArt.Abgang, VorgabenVerwalten.globalVorgaben().Hauptlager)
                            Buch.ArtikelUgsBuchen(Buchen.BuchArt.Zugang, CInt(cbxUGSLagerAuf.SelectedValue))
                        End If
                    Else
                        EvrovanMsgBox.Show("Es wurde noch kein Hauptlager definiert. Bitte legen Sie dieses in den Programmeinstellungen-Artikel fest", EvrovanMsgBoxStyle.ButtonOKOnly)
                    End If
                Case 5
                    Buch.ArtikelUgsBuchen(Buchen.BuchArt.Absolut, 0)
            End Select
            ' Refreshes the stock after any successful read, including when type 4 was refused.
            AktuellenBestandAnzeigen(0)
        End If
    End Sub

    'Hier werden die UGS-Dateien nach den vorgaben erzeugt
    Private Sub ErzeugenModus()
        ' Builds the UGS export from the HKZ and order-number ranges of the current store. Type 6
        ' exports stock, and type 7 exports minimal data with the chosen quantity option. After
        ' filling, the file dialog opens modally. When it closes, a search is started in the main
        ' form for the current HKZ, or "0001" if none is set.
        Dim Schnitt As New Schnittstellen

        Schnitt.Von_HKZ = cbxUGS_VonHKZ.Text
        Schnitt.Bis_HKZ = cbxUGS_BisHKZ.Text
        Schnitt.Von_BestellNummer = tbxUGS_VonBestellNr.Text
        Schnitt.Bis_BestellNummer = tbxUGS_BisBestellNr.Text
        Schnitt.Lagernummer = AktuellesLager

        Select Case grpUGSArt.GetSelectedValue()
            Case 6 'Bestände für Händler in einer Datei
                Schnitt.AusgabeArt = Schnittstellen.eAusgabeArt.Bestand
            Case 7
                Schnitt.AusgabeArt = Schnittstellen.eAusgabeArt.Minimal
                Schnitt.MengenAusgabe = grpUGS_LagerMengen.GetSelectedValue()
        End Select

        Schnitt.ArtikelUGSFüllen()

        Dim form As New Suchen.Ugs_Datei_Erzeugen
        form.ShowDialog()
        'die UGS Daten sind erzeug worden, das Anlegen starten
        m_Hauptform.SucheVonAussenStarten(UtilString.NZ(m_AktHKZ, "0001"), "", True)
    End Sub

    Private Sub btnUGSStart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUGSStart.Click
        ' Decides between reading and creating by the selected UGS type.
        If UGSDateiSollEingelesenWerden() Then
            EinleseModus()
        Else
            ErzeugenModus()
        End If
    End Sub

    Private Sub EvrovanRadioButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EvrovanRadioButton3.Click, EvrovanRadioButton4.Click, EvrovanRadioButton5.Click, EvrovanRadioButton6.Click, EvrovanRadioButton7.Click, EvrovanRadioButton8.Click, EvrovanRadioButton9.Click
        ' All seven UGS type buttons refresh the visible controls, except while loading.
        If Not BeimLaden Then UGSAnzeigeSetzen()
    End Sub

    Private Sub btnLSSuchen_UGS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLSSuchen_UGS.Click
        ' Searches the delivery notes for the number in the UGS page.
        LieferscheineAnzeigen(tbxLieferscheinnummer_UGS.Text)
    End Sub

    Private Sub btnKonsistenzCheck_Click(sender As Object, e As EventArgs) Handles btnKonsistenzCheck.Click
        ' Opens the consistency check as a non-modal window, so the stock form stays usable.
        Dim lf As New Lager_Konsistenz
        lf.Show()
    End Sub

    Private Sub btnEkPreiseCheck_Click(sender As Object, e As EventArgs) Handles btnEkPreiseCheck.Click
        ' Opens the EK check as a non-modal window.
        Dim lf As New Lager_EKCheck
        lf.Show()
    End Sub

    ''' <summary>
    ''' Recalculates the average EK for every article of one dealer. A dealer is required, and the
    ''' user must confirm before the calculation starts.
    ''' </summary>
    Private Sub btnEK_Preise_click(sender As Object, e As EventArgs) Handles btnEK_Preise.Click
        Dim lr As New Lager_Funktionen

        If UtilString.IsStringLeer(cbxWartungHändler.Text) Then
            EvrovanMsgBox.Show("Bitte geben Sie den Händler an, für den die Preise neu kalkuliert werden sollen", EvrovanMsgBoxStyle.ButtonOKOnly)
            cbxWartungHändler.Focus()
            Exit Sub
        End If

        ' Any answer other than Yes cancels before anything is calculated.
        If EvrovanMsgBox.Show("Die Preiskalkulation für den Händler: " & cbxWartungHändler.Text &
                           " jetzt durchführen. Eine Sicherung der Datenbank wird empfohlen", EvrovanMsgBoxStyle.ButtonYesNo,
                           "Kalkulation durchführen", "Abbrechen", "Artikel Preise kalkulieren") <> EvrovanMsgBoxResult.EvrovanYes Then _
            Exit Sub

        lr.Hkz = cbxWartungHändler.Text
        ' Runs over all articles of the dealer set in Hkz, and the end message follows once it
        ' returns.
        lr.Lager_DurchEkBerechnen_AlleArtikel()
        EvrovanMsgBox.Show("Die Berechnung wurde beendet", EvrovanMsgBoxStyle.ButtonOKOnly)
    End Sub

    Private Sub EvrovanButton5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVKPreiseCheck.Click
        ' Opens the VK check as a non-modal window.
        Dim lf As New Lager_VKCheck
        lf.Show()
    End Sub

    Private Sub EvrovanButton6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EvrovanButton6.Click
        ' Opens the VK calculation as a non-modal window.
        Dim lf As New Lager_KalkualtionVK
        lf.Show()
    End Sub

    ''' <summary>
    ''' Fills the reference grid only when both a reference number and an HKZ are known. Otherwise
    ''' the grid is cleared so no references from an earlier article remain.
    ''' </summary>
    Private Sub grdReferenzenSetzen()
        If Not UtilString.IsStringLeer(m_AktReferenzNr) And Not UtilString.IsStringLeer(m_AktHKZ) Then
            Dim lCtr As New Quatero.Artikel.Suchen.Artikel_FormularControls.ArtikelControls
            lCtr.HKZ = m_AktHKZ : lCtr.ReferenzNummer = m_AktReferenzNr
            lCtr.grdReferenzenSetzen(grdReferenzen)
        Else
            grdReferenzen.DataSource = Nothing
        End If
    End Sub

#End Region


End Class 'LagerMain
