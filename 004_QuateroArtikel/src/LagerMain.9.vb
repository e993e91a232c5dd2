Imports Quatero.Controls
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen

''' <summary>
''' The handlers of the stock screen: the screens it opens, the project/regie choice of the cost
''' centre bookings, the article and delivery note searches and the purchase price of a booking.
''' </summary>
Partial Public Class LagerMain

    Private Sub btnAuswertung_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAuswertung.Click
        Call New Lager_Auswertung().Show()
    End Sub

    Private Sub btnImExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnImExport.Click
        Call New Quatero.Lager.Lager_ImportExport().Show()
    End Sub

    ''' <summary>The movements shown, into a new Excel workbook.</summary>
    Private Sub btnBewegungNachExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBewegungNachExcel.Click
        Dim Bewegungen = TryCast(grdBewegungen.DataSource, DataTable)
        If Bewegungen Is Nothing AndAlso TypeOf grdBewegungen.DataSource Is BindingSource Then Bewegungen = TryCast(CType(grdBewegungen.DataSource, BindingSource).DataSource, DataTable)
        If Bewegungen Is Nothing Then Exit Sub
        Dim xls As New Quatero.Basis.ExcelCon
        If Not xls.CheckExcel() Then Exit Sub
        xls.NewWorkbook()
        xls.Export(Bewegungen)
        xls.Show()
    End Sub

    ''' <summary>Shows which transactions order and plan the article.</summary>
    Private Sub btnDispoHilfeEinblenden_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDispoHilfeEinblenden.Click
        Dim clsLagerDaten As New Quatero.Lager.Lager_Funktionen() With {.Hkz = m_AktHKZ, .Bestellnr = m_AktBestellNr, .LagerNummer = AktuellesLager}
        LagerDispoInfoAkt(New Quatero.Lager.Lager_Funktionen.DatenBerechnen(clsLagerDaten))
    End Sub

    ''' <summary>
    ''' Reads the file of the chosen mobile scanner (Artikel_MobilScannerImport.Datei: one reading
    ''' a line, "BestellNr;Menge" or "BestellNr;Menge;HKZ", the shown article's dealer when none)
    ''' and books each reading into the shown store as chosen (1 receipt, 2 issue, 5 absolute
    ''' stock) with the commission and delivery note; the file read is renamed to *.gelesen.
    ''' </summary>
    Private Sub btnScannerLesenStart_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnScannerLesenStart.Click
        Dim Datei As String = UtilString.NZ(Daten.Artikel_SqlConnector.SqlConnector.DLookUp("Datei", "Artikel_MobilScannerImport", "ID=" & UtilInt.NZ(cbxMobilerScanner.SelectedValue, 0)), "")
        If Not IO.File.Exists(Datei) Then
            EvrovanMsgBox.Show("Es liegen keine Daten des Scanners vor", EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If
        For Each Zeile As String In IO.File.ReadAllLines(Datei)
            Dim Teile() As String = Zeile.Split(";"c)
            If Teile.Length < 2 OrElse Teile(0).Trim = "" Then Continue For
            Dim Buch As New Quatero.Lager.Buchen(AktuellesLager, If(Teile.Length > 2, Teile(2).Trim, m_AktHKZ), Teile(0).Trim, True)
            Buch.BuchMenge = UtilDouble.NZ(Teile(1).Trim, 0)
            Buch.BuchDatum = Now
            Buch.Kommission = UtilString.NZ(cbxKommissionScanner.Text)
            Buch.LieferscheinNr = UtilString.NZ(tbxLieferscheinnummer_Scanner.Text)
            Buch.AbgangsOrt = "Lager"
            Select Case grpScannerBuchungsart.GetSelectedValue
                Case 5
                    Buch.Absolut(True)
                Case 2
                    Buch.BuchungsArt = Quatero.Lager.Buchen.BuchArt.Abgang
                    Buch.Buchen(True)
                Case Else
                    Buch.BuchungsArt = Quatero.Lager.Buchen.BuchArt.Zugang
                    Buch.Buchen(True)
            End Select
        Next
        IO.File.Delete(Datei & ".gelesen")
        IO.File.Move(Datei, Datei & ".gelesen")
        tbxScannerDatum.Text = CStr(Now)
        AktuellenBestandAnzeigen(0)
    End Sub

    Private Sub btnLsSuche_Scanner_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLsSuche_Scanner.Click
        LieferscheineAnzeigen(tbxLieferscheinnummer_Scanner.Text)
    End Sub

    Private Sub btn_UGS_VonBestellnr_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_UGS_VonBestellnr.Click
        Call New Artikel_FormularControls().BestellNrSuchenUndBesetzen(tbxUGS_VonBestellNr, cbxUGS_VonHKZ, AktuellesLager)
    End Sub

    Private Sub btn_UGS_BisBestellnr_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_UGS_BisBestellnr.Click
        Call New Artikel_FormularControls().BestellNrSuchenUndBesetzen(tbxUGS_BisBestellNr, cbxUGS_BisHKZ, AktuellesLager)
    End Sub

    ''' <summary>The numbers offered for the cost centre booking: projects or small orders (regie).</summary>
    Private Shared Sub VorgangsNummernSetzen(ByVal cbx As EvrovanMCComboBox, ByVal Projekt As Boolean)
        Dim FC As New Artikel_FormularControls
        If Projekt Then FC.ProjektNummerComboSetzen(cbx) Else FC.RegieNummerComboSetzen(cbx)
    End Sub

    Private Sub rdBtn_zuAb_Click(ByVal sender As Object, ByVal e As EventArgs) Handles rdBtnProjekt_zuAb.Click, rdBtnRegie_zuAb.Click
        VorgangsNummernSetzen(cbxFakturaArt_ZuAb, rdBtnProjekt_zuAb.Checked)
        lblProjektRegie_ZuAb.Text = If(rdBtnProjekt_zuAb.Checked, "Projekt", "Regie")
    End Sub

    Private Sub rdBtn_UGS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles rdBtnProjekt_UGS.Click, rdBtnRegie_UGS.Click
        VorgangsNummernSetzen(cbxFakturaArt_UGS, rdBtnProjekt_UGS.Checked)
    End Sub

    ''' <summary>Opens the list of project or regie numbers to choose from.</summary>
    Private Sub btnVorgangSuchen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVorgangSuchen_ZuAb.Click, btnVorgangSuchen_UGS.Click
        Dim cbx As EvrovanMCComboBox = If(sender Is btnVorgangSuchen_UGS, cbxFakturaArt_UGS, cbxFakturaArt_ZuAb)
        If cbx.Items.Count = 0 Then VorgangsNummernSetzen(cbx, If(sender Is btnVorgangSuchen_UGS, rdBtnProjekt_UGS.Checked, rdBtnProjekt_zuAb.Checked))
        cbx.Focus()
        cbx.DroppedDown = True
    End Sub

    Private Sub grdVerplant_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles grdVerplant.MouseDown
        Dim Zeile As Integer = grdVerplant.HitTest(e.X, e.Y).RowIndex
        If e.Button <> MouseButtons.Right OrElse Zeile < 0 Then Exit Sub
        grdVerplant.Rows(Zeile).Selected = True
        Dim PopUp As New PopUp(Me)
        PopUp.AddItem("Bestellvorgang anzeigen", "suchen", AddressOf BestellVorgangAnzeigen_Verplant)
        PopUp.Show()
    End Sub

    ''' <summary>The total purchase price of the booking gives the price of one piece.</summary>
    Private Sub tbxEinkaufGesamt_TextDurchEingabeGeaendert(ByVal sender As Object, ByVal e As EventArgs) Handles tbxEinkaufGesamt.TextDurchEingabeGeaendert
        Dim Menge As Double = UtilDouble.NZ(tbxBuchMenge.Text, 0)
        If Menge = 0 Then Exit Sub
        tbxEinkaufEinzel.EvrovanText = CStr(Math.Round(UtilDouble.NZ(tbxEinkaufGesamt.Text, 0) / Menge, 4))
    End Sub

    ''' <summary>Drives the shelf system (set up in the defaults) to the article's shelf.</summary>
    Private Sub btnRegal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRegal.Click
        Dim Regal As New Quatero.Lager.IntertexRegalSteuern With {.Lagerfach = UtilString.NZ(tbxLagerFachNr.Text, ""), .Beschreibung = UtilString.NZ(m_AktBestellNr, "")}
        If Not Regal.Regalanfahren() Then EvrovanMsgBox.Show("Das Regal konnte nicht angefahren werden", EvrovanMsgBoxStyle.ButtonOKOnly)
    End Sub

End Class
