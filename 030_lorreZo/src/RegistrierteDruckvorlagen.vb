''' <summary>
''' The print templates of this engine by their form number: the numbers the templates give their
''' base class, under the names the programs call them, and for each number the template that the
''' designer and the form setup (clsDruckvorlage.LoadFormVorgaben) start from.
''' </summary>
Public Class RegistrierteDruckvorlagen

    Public Enum DruckFormnummern
        NotizblattAdressen = 10000
        NotizlisteAdressen = 10001
        TelefonListe = 10002
        Kurzliste = 10003
        InteressenListe = 10004
        Statistik = 10007
        Datenblatt = 10008
        UmsatzKurz = 10009
        AdressenKurzBrief = 10010
        Brief = AdressenKurzBrief
        Etikett = 10013
        ''' <summary>The working times of an employee (clsPersonalzeiten).</summary>
        Personalzeiten = 10014
        ''' <summary>The order of the book trade; its templates are read from the form setup.</summary>
        ArtikelBestellungDruck = 102
        Bestellung = ArtikelBestellungDruck
        ''' <summary>Cash receipts; the layout (KassenBelegeVorlage) chooses among them.</summary>
        KassenBelegeDruck = 20000
        KassenBelegeDruck_A4 = 20001
        KassenBelegeDruck_A5 = 20002
        KassenBelegeDruck_A6 = 20003
        KassenBeleg58mm = KassenBelegeDruck
        Kassenbeleg_THERMO = KassenBelegeDruck
        Kassenbeleg_EPSONKÜHL = KassenBelegeDruck
        Quittung80 = KassenBelegeDruck
        RechnungInfoblatt = KassenBelegeDruck
        KassenBelegA4 = KassenBelegeDruck_A4
        Kassenbeleg_A4 = KassenBelegeDruck_A4
        KassenBelegA5 = KassenBelegeDruck_A5
        Rechnung = KassenBelegeDruck_A5
        KassenBeleg6mm = KassenBelegeDruck_A6
        KASSENABSCHLUSS = 21000
        KassenAbschlussDruck = KASSENABSCHLUSS
        Abschluss_Formular = KASSENABSCHLUSS
        KassenabschlusskopieDrucken = KASSENABSCHLUSS
        KASSENABSCHLUSS_SONDER = 21001
        FINANZBERICHT = 21002
        GutscheinListe = 22000
        JahresAbrechnung = 22001
        KasseJahresAbrechnung = JahresAbrechnung
        ANZAHLUNGSLISTE = 22002
        VorgangsListeForm = 22003
        AusgabeKonten = 22004
        KasseSimpleBon = 22005
    End Enum

    ''' <summary>What a note print holds: one note, the notes of one address, or a batch.</summary>
    Public Enum NotizdruckListenTyp
        Einzelnotiz
        Liste
        Stapel
    End Enum

    ''' <summary>
    ''' The template registered for the form number with the given layout number, made as the
    ''' designer uses it (sample data); Nothing for a number that no template of this engine has.
    ''' For cash receipts the layout number is the KassenBelegeVorlage.
    ''' </summary>
    Public Shared Function GetDruckvorlage(ByVal FormNummer As DruckFormnummern, ByVal VorlageNr As Integer) As clsDruckvorlage
        Dim objVorlage As clsDruckvorlage
        Select Case FormNummer
            Case DruckFormnummern.NotizblattAdressen : objVorlage = New clsAdressenNotizDruck(0, 0, 0)
            Case DruckFormnummern.NotizlisteAdressen : objVorlage = New clsAdressenNotizDruck(0, 0)
            Case DruckFormnummern.ArtikelBestellungDruck : objVorlage = New clsBestellVorgangDruck(0, VorlageNr, "LfdNr")
            Case DruckFormnummern.TelefonListe : objVorlage = New clsTelefonDruck(Nothing)
            Case DruckFormnummern.Kurzliste : objVorlage = New clsKurzListeDruck(Nothing, True)
            Case DruckFormnummern.InteressenListe : objVorlage = New clsInteressenListeDruck()
            Case DruckFormnummern.Statistik : objVorlage = New clsStatistikDruck()
            Case DruckFormnummern.Datenblatt : objVorlage = New clsDatenblattDruck(Nothing)
            Case DruckFormnummern.UmsatzKurz : objVorlage = New clsUmsatzKurzDruck()
            Case DruckFormnummern.AdressenKurzBrief : objVorlage = New clsBriefDruck(-1, 1, True)
            Case DruckFormnummern.Etikett : objVorlage = New clsAdressEtikettDruck()
            Case DruckFormnummern.Personalzeiten : objVorlage = New clsPersonalzeiten(0, 0, 0, Today.AddYears(-1), Now)
            Case DruckFormnummern.KassenBelegeDruck, DruckFormnummern.KassenBelegeDruck_A4, DruckFormnummern.KassenBelegeDruck_A5, DruckFormnummern.KassenBelegeDruck_A6
                objVorlage = New clsKassenBelegDruck(0, 0, False, CType(VorlageNr, KassenBelegeVorlage), True)
            Case DruckFormnummern.KASSENABSCHLUSS : objVorlage = New clsKassenAbschlussDruck("")
            Case DruckFormnummern.KASSENABSCHLUSS_SONDER : objVorlage = New clsKassenAbschlussSonderDruck()
            Case DruckFormnummern.FINANZBERICHT : objVorlage = New clsKassenFinanzberichtDruck(New clsFinanzberichtDaten)
            Case DruckFormnummern.GutscheinListe : objVorlage = New clsKasseGutscheinListeDruck(GutscheinListenTyp.alle)
            Case DruckFormnummern.JahresAbrechnung : objVorlage = New clsKasseJahresAbrechnung(0, 0, Today.AddYears(-1), Now, 0, 0)
            Case DruckFormnummern.ANZAHLUNGSLISTE : objVorlage = New clsKasseAnzahlungsListeDruck(AnzahlungsListenTyp.alle)
            Case DruckFormnummern.VorgangsListeForm : objVorlage = New clsKasseVorgangsListeDruck(Nothing)
            Case DruckFormnummern.AusgabeKonten : objVorlage = New clsKasseAusgabenDetailsDruck(0, 0, Today.AddYears(-1), Now)
            Case DruckFormnummern.KasseSimpleBon : objVorlage = New clsKasseSimplePrint("", "")
            Case Else : Return Nothing
        End Select
        objVorlage.VorlageNr = VorlageNr
        Return objVorlage
    End Function

End Class
