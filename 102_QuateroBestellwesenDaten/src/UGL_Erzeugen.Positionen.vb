Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank

Partial Public Class UGL_Erzeugen

    ''' <summary>
    ''' Writes one order line as a position record (POA) of the request in Laum_Positionen: the
    ''' next position number of the request (PosNrHW, counted in PosNummerHw), quantity, texts and
    ''' price; the article number only for an article of the master (ArtikelChecken), which also
    ''' gives the price unit. SchonDa and Bestellung_IstDa tell the caller that a position was
    ''' written, so its text record follows.
    ''' </summary>
    Private Sub BestellungBesetzen(ByVal r As clsDaten_BestellElemente_Anzeige_Row, ByRef SchonDa As Boolean, ByVal NeueNummer As String, ByRef Bestellung_IstDa As Boolean, ByRef PosNummerHw As String)
        Dim PreisEinheit As String = " "
        Dim MitArtikel = ArtikelChecken(UtilString.NZ(r.HKZ), UtilString.NZ(r.BestellNummer), PreisEinheit)
        PosNummerHw = CStr(UtilInt.NZ(PosNummerHw, 0) + 1)
        Dim iShortInsert = New SqlShortInsert("Laum_Positionen")
        iShortInsert.AddFeldWithValue("KopfNummer", NeueNummer)
        iShortInsert.AddFeldWithValue("PosNrHW", PosNummerHw)
        iShortInsert.AddFeldWithValue("LaufendeNummer", r.LaufendeNummer)
        iShortInsert.AddFeldWithValue("Kennung", "POA")
        iShortInsert.AddFeldWithValue("PosNrGH", UtilString.RepeatString(10, "0"))
        iShortInsert.AddFeldWithValue("Artikelnummer", If(MitArtikel, UtilString.NZ(r.BestellNummer), ""))
        iShortInsert.AddFeldWithValue("HKZ", UtilString.NZ(r.HKZ))
        iShortInsert.AddFeldWithValue("Menge", UtilDouble.NZ(r.Stueck_Bestellt, 0))
        iShortInsert.AddFeldWithValue("Bez_1", UtilString.Left(UtilString.NZ(r.Text1), 40))
        iShortInsert.AddFeldWithValue("Bez_2", UtilString.Left(UtilString.NZ(r.Text2), 40))
        iShortInsert.AddFeldWithValue("Netto", UtilDouble.NZ(r.Ek, 0))
        iShortInsert.AddFeldWithValue("PreisEinheit", UtilString.NZ(PreisEinheit))
        iShortInsert.AddFeldWithValue("Mengeneinheit", UtilString.NZ(r.MengenEinheit))
        iShortInsert.Execute()
        SchonDa = True
        Bestellung_IstDa = True
    End Sub

End Class
