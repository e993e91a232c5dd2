Imports Quatero.Basis.Datentypen.UtilString

Partial Public Class BestellungAnlegen

    ''' <summary>
    ''' Creates the head of a new order under a new process number (FreieVorgangsNummer when the
    ''' run has set the next one, else GetNeueVorgangsNummer): its kind, supplier and delivery
    ''' address, dates, commission number and what it was made for (BestellInfo "AB &lt;project&gt;",
    ''' "RG &lt;small order&gt;", "Lager" or "FREI"). False when a head of that number stands already.
    ''' </summary>
    Private Function KopfAnlegen() As Boolean
        BestellVorgangsNummer = If(IsStringLeer(FreieVorgangsNummer), GetNeueVorgangsNummer(), FreieVorgangsNummer)
        FreieVorgangsNummer = ""
        If BestellKopfSchonVorhandenCheck() Then Return False
        objBestellKopf.NeuerVorgang()
        Dim row As clsDaten_BestellKopf_Row = objBestellKopf.Rows(0)
        Select Case Art
            Case Vorgabewerte.eVorgansArten.Preisanfrage, Vorgabewerte.eVorgansArten.Preisanfrage_Mit_Preisvergleich
                row.Art = Vorgabewerte.eArt.Preisanfrage
            Case Vorgabewerte.eVorgansArten.Reklamation
                row.Art = Vorgabewerte.eArt.Reklamation
            Case Else
                row.Art = Vorgabewerte.eArt.Bestellung
        End Select
        row.HKZ = Lieferant_HKZ
        AdressDatenLesen(Vorgabewerte.eAnschriftArt.HändlerAnschrift, row)
        AdressDatenLesen(Vorgabewerte.eAnschriftArt.LieferAnschrift, row)
        row.ErfassungsDatum = Today
        row.BestellDatum = Today
        row.KommissionsNr = KommissionsNr
        Dim Prefix As String = ""
        Select Case DatenQuelle
            Case Vorgabewerte.eDatenQuelle.Projekt
                Prefix = "AB "
                row.BestellInfo = Prefix & ProjektNummer
            Case Vorgabewerte.eDatenQuelle.Regie
                Prefix = "RG "
                row.BestellInfo = Prefix & RegieNummer
            Case Vorgabewerte.eDatenQuelle.Lager
                row.BestellInfo = "Lager"
            Case Else
                row.BestellInfo = "FREI"
        End Select
        If Not IsStringLeer(BestellInfoLS) Then row.BestellInfoLS = Prefix & BestellInfoLS
        row.Speichern()
        Return True
    End Function

End Class
