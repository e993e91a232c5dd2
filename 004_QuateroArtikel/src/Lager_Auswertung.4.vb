Imports Quatero.Basis.Datentypen

''' <summary>
''' The selection of the stock lists and the print template that goes with them.
''' </summary>
Partial Public Class Lager_Auswertung

    ''' <summary>The values of the last EingrenzungBasteln, by parameter name (@E1, @E2, ...).</summary>
    Private ReadOnly EingrenzParameter As New Dictionary(Of String, Object)

    ''' <summary>Adds "Feld Vergleich @En" to Eingrenzung, with its value, when the value is given.</summary>
    Private Sub Bereich(ByRef Eingrenzung As String, ByVal Feld As String, ByVal Vergleich As String, ByVal Wert As Object)
        If UtilString.IsStringLeer(UtilString.NZ(Wert, "")) Then Exit Sub
        Dim Name As String = "@E" & (EingrenzParameter.Count + 1)
        EingrenzParameter(Name) = UtilString.NZ(Wert, "")
        Eingrenzung &= " AND " & Feld & " " & Vergleich & " " & Name
    End Sub

    ''' <summary>
    ''' The condition on the articles and their stock (stores, dealers, order and article numbers,
    ''' matchcodes, goods groups, shelves, stock level) from the selection fields, all bounds
    ''' inclusive, the values as parameters (EingrenzParameter); BewegungsEingrenzung gets the condition on the stock movements b (period and
    ''' commission). OhneLager, OhneBestand and OhneZeitraum leave the store range, the stock level
    ''' and the period out.
    ''' </summary>
    Private Function EingrenzungBasteln(ByRef BewegungsEingrenzung As String, ByVal OhneLager As Boolean, ByVal OhneBestand As Boolean, ByVal OhneZeitraum As Boolean) As String
        Dim Eingrenzung As String = "1=1"
        EingrenzParameter.Clear()
        Dim Lager As Long
        If Not OhneLager Then
            If Long.TryParse(UtilString.NZ(cbx_VonLager.SelectedValue, ""), Lager) Then Eingrenzung &= " AND LagerKopf.Lagernummer >= " & Lager
            If Long.TryParse(UtilString.NZ(cbx_BisLager.SelectedValue, ""), Lager) Then Eingrenzung &= " AND LagerKopf.Lagernummer <= " & Lager
        End If
        Bereich(Eingrenzung, "Artikel.HKZ", ">=", cbx_VonHKZ.SelectedValue)
        Bereich(Eingrenzung, "Artikel.HKZ", "<=", cbx_BisHKZ.SelectedValue)
        Bereich(Eingrenzung, "Artikel.BestellNr", ">=", tbx_VonBestellNr.Text)
        Bereich(Eingrenzung, "Artikel.BestellNr", "<=", tbx_BisBestellNr.Text)
        Bereich(Eingrenzung, "Artikel.ArtikelNummer", ">=", tbx_VonArtikelNr.Text)
        Bereich(Eingrenzung, "Artikel.ArtikelNummer", "<=", tbx_BisArtikelNr.Text)
        Bereich(Eingrenzung, "Artikel.MatchCode", ">=", tbx_VonMatchcode.Text)
        Bereich(Eingrenzung, "Artikel.MatchCode", "<=", tbx_BisMatchcode.Text)
        Bereich(Eingrenzung, "Artikel.Hauptwarengruppe", ">=", cbx_VonWarenGruppe.Text)
        Bereich(Eingrenzung, "Artikel.Hauptwarengruppe", "<=", cbx_BisWarenGruppe.Text)
        Bereich(Eingrenzung, "LagerKopf.[Lagerfach Nr]", ">=", cbx_VonLagerFach.Text)
        Bereich(Eingrenzung, "LagerKopf.[Lagerfach Nr]", "<=", cbx_BisLagerFach.Text)
        ' The stock level counts only with one of the listed comparisons and a value other than -9999.
        If Not OhneBestand AndAlso UtilDouble.NZ(tbxBestand.Text, -9999) <> -9999 AndAlso cbx_BestandBool.Items.Contains(cbx_BestandBool.Text) Then
            Eingrenzung &= " AND LagerKopf.Lagerbestand " & cbx_BestandBool.Text & " " & UtilDouble.NZ(tbxBestand.Text, 0).ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If

        BewegungsEingrenzung = "1=1"
        If Not OhneZeitraum Then
            Dim Zeit As DateRange = Zeitraum.GetEingrenzung()
            If Zeit IsNot Nothing Then
                EingrenzParameter("@EVon") = Zeit.Von
                EingrenzParameter("@EBis") = Zeit.Bis
                BewegungsEingrenzung &= " AND b.Eingangsdatum >= @EVon AND b.Eingangsdatum <= @EBis"
            End If
        End If
        Bereich(BewegungsEingrenzung, "b.Kommission", "=", cbxKommission.Text)
        Return Eingrenzung
    End Function

    ''' <summary>
    ''' The template box lists every template, as FormVorlageComboSetzen fills it without a form
    ''' status, and keeps the chosen one.
    ''' </summary>
    Private Sub VorlageSetzen()
        FormVorlage.evrovanNurVorlagenDerFormNummer = False
        FormVorlage.evrovanVorlageNr = UtilInt.NZ(FormVorlage.SelectedValue, FormVorlage.evrovanVorlageNr)
    End Sub

End Class
