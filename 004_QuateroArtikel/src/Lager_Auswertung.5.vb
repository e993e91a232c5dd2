Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms

''' <summary>
''' The handlers of the stock evaluation: the list chosen shown in the data preview, the choices
''' that change it, and the counted inventory booked.
''' </summary>
Partial Public Class Lager_Auswertung

    ''' <summary>
    ''' Fills the data preview (which the Excel export reads) with the chosen list: the stock
    ''' (Inventur: with the counted stock) or, for list type 4, the goods receipts.
    ''' </summary>
    Private Sub DruckDatenAnzeigen(Optional ByVal Inventur As Boolean = False)
        Dim BewegungsEingrenzung As String = ""
        Dim Liste As New Lager_Listen With {.WhereEingrenzung = EingrenzungBasteln(BewegungsEingrenzung, False, False, False),
                                            .Parameter = EingrenzParameter, .EkArt = grpEkWahl.GetSelectedValue(), .Absteigend = Reihe_Absteigend.Checked,
                                            .BestandzuDatum = If(chkBestandZuDatum.Checked, UtilDate.NZ(tbx_Buchungsdatum.Text, #1/1/1990#), #1/1/1990#)}
        Dim Reihenfolge = CType(UtilInt.NZ(SortierenNach.SelectedValue, 0), Lager_Listen.DruckSortierung)
        If UtilInt.NumLeer(Reihenfolge) Then Reihenfolge = Lager_Listen.DruckSortierung.BestellNr
        Liste.Sortierung = Reihenfolge
        If Not Inventur AndAlso grpListenArt.GetSelectedValue = 4 Then
            grdDruckDaten.DataSource = Liste.GetDruckDt_Wareneingang(BewegungsEingrenzung, Reihenfolge, Reihe_Absteigend.Checked, chkOhneDetails.Checked, False)
        Else
            grdDruckDaten.DataSource = Liste.GetDruckDt_Bestand(Inventur)
        End If
        tabDrucken.SelectedTab = tabDatenVorschau
    End Sub

    ''' <summary>A preview already shown follows the changed choice.</summary>
    Private Sub Auswahl_Geaendert(ByVal sender As Object, ByVal e As EventArgs) Handles radioEkArt_Artikel.CheckedChanged, radioEkArt_abgewertet.CheckedChanged,
            radioEkArt_günstig.CheckedChanged, radioListeBestand.CheckedChanged, radioWareneigang.CheckedChanged, tbx_Buchungsdatum.TextDurchEingabeGeaendert
        chkOhneDetails.Enabled = radioWareneigang.Checked
        If TypeOf sender Is RadioButton AndAlso Not CType(sender, RadioButton).Checked Then Exit Sub
        If grdDruckDaten.DataSource IsNot Nothing Then DruckDatenAnzeigen()
    End Sub

    ''' <summary>The date is open only while the stock to a date is asked for.</summary>
    Private Sub chkBestandZuDatum_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkBestandZuDatum.CheckedChanged
        tbx_Buchungsdatum.Enabled = chkBestandZuDatum.Checked
        If grdDruckDaten.DataSource IsNot Nothing Then DruckDatenAnzeigen()
    End Sub

    Private Sub Lager_Auswertung_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        chkOhneDetails.Enabled = radioWareneigang.Checked
        tbx_Buchungsdatum.Enabled = chkBestandZuDatum.Checked
    End Sub

    Private Sub btnVorschau_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVorschau.Click
        DruckDatenAnzeigen()
    End Sub

    ''' <summary>
    ''' Prints the list that the preview shows (the stock, the goods receipts or the inventory list)
    ''' through the print engine, with the selection as its head.
    ''' </summary>
    Private Sub ListeDrucken(ByVal Inventur As Boolean)
        DruckDatenAnzeigen(Inventur)
        Dim Daten As DataTable = TryCast(grdDruckDaten.DataSource, DataTable)
        If Daten Is Nothing OrElse Daten.Rows.Count = 0 Then
            EvrovanMsgBox.Show("Für diese Auswahl gibt es keine Daten", EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If
        Dim Vorlage As Lager_Listen.Vorlagen = If(Inventur, Lager_Listen.Vorlagen.Inventurliste, If(grpListenArt.GetSelectedValue = 4, Lager_Listen.Vorlagen.Wareneingang, Lager_Listen.Vorlagen.Bestandsliste))
        Dim Kopf As New DataTable
        Kopf.Columns.Add("Listenbezeichnung", GetType(String))
        Kopf.Columns.Add("EingrenzungAnzeige", GetType(String))
        Kopf.Rows.Add(Vorlage.ToString, String.Join(", ", EingrenzParameter.Select(Function(p) UtilString.NZ(p.Value, ""))))
        Dim KopfDS As New DataSet, DetailDS As New DataSet
        KopfDS.Tables.Add(Kopf)
        DetailDS.Tables.Add(Daten.Copy())
        Lager_Listen.FormulartypAnlegen(Vorlage, KopfDS, DetailDS)
        Dim Druck As New quatero.Druckengine.clsDruckAllgemein(quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken,
                                                               Quatero.Basis.App.ProgPfad.DatenPfad, Quatero.Basis.App.ProgPfad.LokalerPfad)
        Druck.AddDocument(New quatero.Druckengine.clsAllgemeinerLLDatenProvider(Lager_Listen.FormularTyp, Vorlage, KopfDS, DetailDS, "Lager " & Vorlage.ToString), "Lager " & Vorlage.ToString)
    End Sub

    Private Sub btnDrucken_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDrucken.Click
        ListeDrucken(False)
    End Sub

    Private Sub btn_Inventur_Drucken_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Inventur_Drucken.Click
        ListeDrucken(True)
    End Sub

    Private Sub btn_Inventur_Vorschau_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Inventur_Vorschau.Click
        DruckDatenAnzeigen(True)
    End Sub

    Private Sub tabDrucken_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tabDrucken.Click
        If tabDrucken.SelectedTab Is tabDatenVorschau AndAlso grdDruckDaten.DataSource Is Nothing Then DruckDatenAnzeigen()
    End Sub

    ''' <summary>The counted inventory stock of the chosen store (all stores when none) is booked.</summary>
    Private Sub btnBestandErfassen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBestandErfassen.Click
        If EvrovanMsgBox.Show("Den erfassten Inventurbestand als Lagerbestand buchen", EvrovanMsgBoxStyle.DefaultButtonNo + EvrovanMsgBoxStyle.ButtonYesNo, "Buchen", "Abbrechen", "Inventur") <> EvrovanMsgBoxResult.EvrovanYes Then Exit Sub
        Dim Buch As New Quatero.Lager.Buchen(UtilInt.NZ(cbx_VonLager.SelectedValue, -1), True)
        If Buch.InventurBestandBuchen() Then EvrovanMsgBox.Show("Der Inventurbestand wurde gebucht", EvrovanMsgBoxStyle.ButtonOKOnly)
    End Sub

End Class
