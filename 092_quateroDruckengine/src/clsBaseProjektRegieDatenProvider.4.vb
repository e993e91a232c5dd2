' Registers every print variable of a project or Regie order document with a receiver that
' implements IVariablenÜbergabe. DruckVariablenDefinieren does all the work, in this order: base
' and form variables, placeholder-only variables, address blocks, texts, amount totals, header
' block values, Regie variables, bank details and GiroCode fields. It calls KundenNrFürDruck,
' GiroCodeVerwendungszweckAufbauen and GiroCodeFormatBetrag, which read the same shared address
' objects, totals and order fields. The totals come in two families: the VorABRech sums, which the
' help texts describe as before deduction of partial invoices, and the NachABRech sums. Option
' Compare Text makes the string comparisons here case-insensitive, including the TypeName checks
' and the trailing-character tests when amounts are trimmed.
Option Compare Text
Imports quatero.AuftragBuchung.Verarbeitung
Imports quatero.Druckengine.Interfaces
Imports quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis

Imports Quatero.Projektauftrag.Datenzugriff
Imports Quatero.Regieauftrag.Datenzugriff

Imports Quatero.Adressen.Allgemein
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.Debitoren.Allgemein
#If DebugOutput Then
Imports Quatero.DebugOutput
#End If
Imports Quatero.Basis.Model
Imports Quatero.Basis.Datentypen
Partial Public MustInherit Class clsBaseProjektRegieDatenProvider
    Inherits clsBaseLLDatenProvider

    Implements IVorgangBuchungsdaten


#Region "Methoden"

    Public Overrides Sub DruckVariablenDefinieren(DatenEmpfänger As IVariablenÜbergabe, DesignModus As Boolean)
        ' Base-class variables are registered first, and everything after this call adds to them.
        MyBase.DruckVariablenDefinieren(DatenEmpfänger, DesignModus)

        objFormVariablen.DruckvariablenDefinieren(DatenEmpfänger, DesignModus)

        'Die Varaiblen, die für einen Serienbrief relevant sind, müssen auf einmal definiert werden
        If TypeName(DatenEmpfänger) = "clsPlatzhalterErsetzen" Or TypeName(DatenEmpfänger) = "IntellisenseListBox" Then

            ' This block runs only when the receiver's runtime type name is clsPlatzhalterErsetzen
            ' or IntellisenseListBox. The third argument is the angle-bracket token that stands
            ' for the value in placeholder text.
            DatenEmpfänger.SetVariable("Skontodatum", SkontoZielDatum(), "<SkontoDatum>", True)
            DatenEmpfänger.SetVariable("Rechnungsdatum", DruckDatum, "<RechDatum>", True)
            DatenEmpfänger.SetVariable("Zahlungsziel", Zahlungsziel, "<ZahlungZiel>", True)
            DatenEmpfänger.SetVariable("Rabatt", Rabatt, "<Rabatt>", True)
            ' Endbetrag uses the VorABRech gross total, while BetragBrutto below uses the
            ' NachABRech gross total.
            DatenEmpfänger.SetVariable("Endbetrag", GetDruckPreis(GesamtDW_VorABRech.Brutto), "<EndBetrag>", True)
            DatenEmpfänger.SetVariable("Erfassdatum", AnlageDatum, "<ErfassDatum>", True)
            DatenEmpfänger.SetVariable("Leistungsdatum", LeistungsDatum, "<LeistungsDatum>", True)
            DatenEmpfänger.SetVariable("Leistungsdatum Ende", LeistungsDatum, "<EndeLeistungsDatum>", True)
            DatenEmpfänger.SetVariable("Leistungszeitbeschreibung", "", "<LeistungszeitBeschreibung>", True)
            DatenEmpfänger.SetVariable("Lieferdatum", LieferDatum, "<Lieferdatum>", True)

            DatenEmpfänger.SetVariable("Monteur", Monteur, "<Monteur>", True)
            ' SonstKey is registered with an empty value and no token.
            DatenEmpfänger.SetVariable("SonstKey", "", "", False, True, True)
            DatenEmpfänger.SetVariable("Arbeitsauftrag Termin", RegieTermin, "<Termin>", True)
            ' The time is taken when the variables are defined and uses a 24-hour clock, e.g.
            ' 14:05.
            DatenEmpfänger.SetVariable("Systemzeit", Format(Date.Now, "HH:mm"), "<Uhrzeit>", True)
            DatenEmpfänger.SetVariable("Zahlzieldatum", ZahlungszielDatum(), "<ZahlDatum>", True)
            ' Unlike the other entries, this token is split into an opening "<SkontoSatz=" and a
            ' closing ">", with "0" passed between them, and it goes through
            ' SetVariableMitEingabe.
            DatenEmpfänger.SetVariableMitEingabe("Skontosatzangabe", "", "<SkontoSatz=", True, False, "0", ">")
            DatenEmpfänger.SetVariable("BetragNetto", GetDruckPreis(GesamtDW_NachABRech.Netto), "")
            DatenEmpfänger.SetVariable("BetragBrutto", GetDruckPreis(GesamtDW_NachABRech.Brutto), "")
            DatenEmpfänger.SetVariable("MWSTBetrag", GetDruckPreis(GesamtDW_NachABRech.MWST), "")
            ' The "%" format multiplies by 100, so the stored rate is divided first: 19 becomes
            ' 0.19 and prints as "19.0 %", with the decimal separator taken from the current
            ' culture.
            DatenEmpfänger.SetVariable("MWSTSatz%", Format(MWSTSatzVoll / 100, "0.0 %"), "")

            'Beträge für die Summen am Ender der Rechnung
            DatenEmpfänger.SetVariable("Material_Netto", GetDruckPreis(MaterialGesamtDW_VorABRech.Netto), "<Material_Netto>")
            DatenEmpfänger.SetVariable("Material_Brutto", GetDruckPreis(MaterialGesamtDW_VorABRech.Brutto), "<Material_Brutto>")
            ' Material VAT is computed here as gross minus net, e.g. 119.00 - 100.00 = 19.00,
            ' whereas Lohn_MWST reads the MWST field directly.
            DatenEmpfänger.SetVariable("Material_MWST", GetDruckPreis(MaterialGesamtDW_VorABRech.Brutto - MaterialGesamtDW_VorABRech.Netto), "<Material_MWST>")
            DatenEmpfänger.SetVariable("Lohn_Netto", GetDruckPreis(LohnGesamtDW_VorABRech.Netto), "<Lohn_Netto>")
            DatenEmpfänger.SetVariable("Lohn_Brutto", GetDruckPreis(LohnGesamtDW_VorABRech.Brutto), "<Lohn_Brutto>")
            DatenEmpfänger.SetVariable("Lohn_MWST", GetDruckPreis(LohnGesamtDW_VorABRech.MWST), "<Lohn_MwSt>")
            ' PROJEKTNR and AUFTRAGNR both carry AuftragNr, and no token is passed for either.
            DatenEmpfänger.SetVariable("PROJEKTNR", AuftragNr, , True, True)
            DatenEmpfänger.SetVariable("AUFTRAGNR", AuftragNr, , True, True)
            DatenEmpfänger.SetVariable("RechnungNr", strSonstKey, , True, True) '<- Ergänzung für Vorgangs-BEnennung
            DatenEmpfänger.SetVariable("ABLfdNr", ABLfdNr, , True, True)

            'Neue Benennung, um auf die Fülle der Adressdaten und zusätzlich verfügbarer Daten zugreifen zu können
            'Flexible Benennung der Variablen für die Summen am Ender der Rechnung
            'und für die Skontobeträge, die als MERGE-Felder mit Grundwährungsbeträgen
            '  der berechneten Positionen rechnen. Je eine Variable von Quatero und von QuateRo_tbl_Daten_Positionen_Erfassung
            DatenEmpfänger.SetVariable("KundenNr", objAdr1.Nummer, , True, True)
            ' The four Skonto amounts are registered with the fixed value 0.
            DatenEmpfänger.SetVariable("SkontoBetrag_Material", 0, "<SkontoBetrag_Material>", False, True, False)
            DatenEmpfänger.SetVariable("SkontoBetrag_Lohn", 0, "<SkontoBetrag_Lohn>", False, True, False)
            DatenEmpfänger.SetVariable("SkontoBetrag_Material_Gesmat", 0, "<SkontoBetrag_Material_Gesamt>", False, True, False)
            DatenEmpfänger.SetVariable("SkontoBetrag_Lohn_Gesamt", 0, "<SkontoBetrag_Lohn_Gesamt>", False, True, False)
        End If

#Region "Übernahme Formularvariablen"

        'Speziell zur Umadressierung der Rechnungsempfänger
        'Anpassung Adress-Prefix:
        '  Adresse1 -> Herkunft der Rechnung
        '  Adresse3 -> Auftraggeber, Rechnungsempfänger
        objAdr1.Prefix = "Adresse1"
        'neu 2. Adresse definieren [Briefkopf]
        objAdr2.Prefix = "Adresse2"
        'Preis für Rechnungsempfänger wird aus Adresse3 gezogen
        objAdr3.Prefix = "Adresse3"
        objAdr4.Prefix = "Adresse4"

        ' RechnungNummer is set for every receiver, while RechnungNr in the block above only
        ' reaches placeholder receivers; both come from strSonstKey.
        DatenEmpfänger.SetVariable("RechnungNummer", strSonstKey, , True, True)
        DatenEmpfänger.SetVariable("Kundennummer", objAdr1.Nummer, , False, True)
        ' objAdr1 gets its name "Adresse1" as an explicit argument.
        objAdr1.DruckVariablenDefinieren("Adresse1", DatenEmpfänger, DesignModus, True)

        ' The same external Regie remark is registered under both the Adresse1 and the Adresse3
        ' name, so a template using either prefix gets the text.
        DatenEmpfänger.SetVariable("Adresse1.ExterneBemerkungRegie", ExterneBemerkungRegie, , True)
        'Sonderfall Umadressierung
        DatenEmpfänger.SetVariable("Adresse3.ExterneBemerkungRegie", ExterneBemerkungRegie, , True)

        ' objAdr2 to objAdr4 get no name argument here, so the Prefix values assigned above are
        ' the only naming this method gives them.
        objAdr2.DruckVariablenDefinieren(DatenEmpfänger, DesignModus)
        objAdr3.DruckVariablenDefinieren(DatenEmpfänger, DesignModus)
        objAdr4.DruckVariablenDefinieren(DatenEmpfänger, DesignModus)

        ' Without a clerk address, a temporary empty provider still registers the
        ' AdrSachbearbeiter variables. The field is then set back to Nothing, so later Is Nothing
        ' checks see the same state as before.
        If objAdrSachbearbeiter Is Nothing Then
            objAdrSachbearbeiter = New clsBaseAdressenLLProvider()
            objAdrSachbearbeiter.DruckVariablenDefinieren("AdrSachbearbeiter", DatenEmpfänger, DesignModus, False)
            objAdrSachbearbeiter = Nothing
        Else
            objAdrSachbearbeiter.DruckVariablenDefinieren("AdrSachbearbeiter", DatenEmpfänger, DesignModus, False)
        End If
        DatenEmpfänger.SetVariable("Betrefftext", strBetreff)
        DatenEmpfänger.SetVariable("VorgangStatus", FormNummer)
        DatenEmpfänger.SetVariable("Vorgang.Abgabetermin", Abgabetermin)
        'Nur relevant bei Terminauftrag:
        DatenEmpfänger.SetVariable("DokumentTitel", DokumentTitel)

        'Falls noch nicht vorhanden, definieren....
        DatenEmpfänger.SetVariable("SchlusstextAusgegeben", 0)

        ' The order address objAdr3 is passed again under "PJAdr_" and objAdr2 under "BHAdr_".
        AdresseÜbergeben("PJAdr_", objAdr3, DatenEmpfänger)
        AdresseÜbergeben("BHAdr_", objAdr2, DatenEmpfänger)
        DatenEmpfänger.SetVariable("Vorgang.Bemerkung", AuftragBemerkung, "Vorgang.Bemerkung") 'Externe Bemerkung zum Vorgang
        DatenEmpfänger.SetVariable("Vorgang.InterneBemerkung", "", "Vorgang.InterneBemerkung") 'Interne Bemerkung zum Vorgang
        DatenEmpfänger.SetVariable("AuftragBemerkung", AuftragBemerkung, "AuftragBemerkung", True)

        'Hier können die Vorgaben vorerst gleich bleiben...
        DatenEmpfänger.SetVariable("SchlusstextAusgegeben", False)
        ' Output flags and counters start at 0 or False for each definition pass.
        DatenEmpfänger.SetVariable("VortextAusgegeben", 0)
        DatenEmpfänger.SetVariable("Betrefftext", strBetreff)
        ' TypeOf also matches subclasses of clsPlatzhalterErsetzen, unlike the exact TypeName test
        ' used above. Receivers of that type do not get the long text blocks.
        If Not (TypeOf DatenEmpfänger Is clsPlatzhalterErsetzen) Then
            DatenEmpfänger.SetVariable("VortextPermanent", Vortext)
            DatenEmpfänger.SetVariable("Vortext", Vortext)
            DatenEmpfänger.SetVariable("Zahltext", Zahltext)
            DatenEmpfänger.SetVariable("Schlusstext", Schlußtext)
        End If
        DatenEmpfänger.SetVariable("MWSTSatz", MWSTSatzVoll)
        DatenEmpfänger.SetVariable("Druckwährung", Druckwährung, , True)
        DatenEmpfänger.SetVariable("AuftragBemerkung", AuftragBemerkung, , True)
        DatenEmpfänger.SetVariable("Vorgang.AnlageDatum", AnlageDatum, , True)
        DatenEmpfänger.SetVariable("Vorgang.Konto", Konto)
        DatenEmpfänger.SetVariable("Vorgang.Gegenkonto", Gegenkonto)
        DatenEmpfänger.SetVariable("Vorgang.Sachbearbeiter", Sachbearbeiter, , True)
        DatenEmpfänger.SetVariable("Vorgang.SachbearbeiterTelefon", SachbearbeiterTelefon, , True)
        DatenEmpfänger.SetVariable("Vorgang.Verkäufer", Verkäufer, , True)
        DatenEmpfänger.SetVariable("Vorgang.VerkäuferTelefon", VerkäuferTelefon, , True)
        DatenEmpfänger.SetVariable("Vorgang.Bauleiter", Bauleiter, , True)
        DatenEmpfänger.SetVariable("Vorgang.BauleiterTelefon", BauleiterTelefon, , True)
        DatenEmpfänger.SetVariable("Vorgang.Kostenstelle", Kostenstelle)
        DatenEmpfänger.SetVariable("Vorgang.Gewerk", Gewerk, , True, True)
        DatenEmpfänger.SetVariable("Vorgang.Zahlungsziel", Zahlungsziel, , True)
        DatenEmpfänger.SetVariable("Vorgang.Skontoziel", Skontoziel, , True)
        ' The Beträge values use the NachABRech totals. Their Gesamt sum adds Lohn, Material and
        ' Fremd, e.g. 100 + 200 + 50 = 350.
        DatenEmpfänger.SetVariable("Beträge.Lohn.Netto", LohnGesamtDW_NachABRech.Netto, , True)
        DatenEmpfänger.SetVariable("Beträge.Lohn.Brutto", LohnGesamtDW_NachABRech.Brutto, , True)
        DatenEmpfänger.SetVariable("Beträge.Lohn.MWST", LohnGesamtDW_NachABRech.MWST, , True)
        DatenEmpfänger.SetVariable("Beträge.Material.Netto", MaterialGesamtDW_NachABRech.Netto, , True)
        DatenEmpfänger.SetVariable("Beträge.Material.Brutto", MaterialGesamtDW_NachABRech.Brutto, , True)
        DatenEmpfänger.SetVariable("Beträge.Material.MWST", MaterialGesamtDW_NachABRech.MWST, , True)
        DatenEmpfänger.SetVariable("Beträge.Rohstoffe.Netto", RohstoffAnteilDW.Netto, , True)
        DatenEmpfänger.SetVariable("Beträge.Rohstoffe.Brutto", RohstoffAnteilDW.Brutto, , True)
        DatenEmpfänger.SetVariable("Beträge.Rohstoffe.MWST", RohstoffAnteilDW.MWST, , True)
        DatenEmpfänger.SetVariable("Beträge.Gesamt.Netto", _
            LohnGesamtDW_NachABRech.Netto + MaterialGesamtDW_NachABRech.Netto _
                + FremdGesamtDW_NachABRech.Netto, , True)
        DatenEmpfänger.SetVariable("Beträge.Gesamt.Brutto", _
            LohnGesamtDW_NachABRech.Brutto + MaterialGesamtDW_NachABRech.Brutto _
                + FremdGesamtDW_NachABRech.Brutto, , True)
        DatenEmpfänger.SetVariable("Beträge.Gesamt.MWST", _
            LohnGesamtDW_NachABRech.MWST + MaterialGesamtDW_NachABRech.MWST _
                + FremdGesamtDW_NachABRech.MWST, , True)
        'Vor Abzug von Anzahlungen
        DatenEmpfänger.SetVariable("Gesamt.Lohn.Netto", LohnGesamtDW_VorABRech.Netto + StundenlohnGesamtDW_VorABRech.Netto, , True)
        ' Gesamt.Lohn adds the Stundenlohn share to Lohn before the partial-invoice deduction.
        DatenEmpfänger.SetVariable("Gesamt.Lohn.Brutto", LohnGesamtDW_VorABRech.Brutto + StundenlohnGesamtDW_VorABRech.Brutto, , True)
        DatenEmpfänger.SetVariable("Gesamt.Lohn.MwSt", LohnGesamtDW_VorABRech.MWST + StundenlohnGesamtDW_VorABRech.MWST, , True)

        ' The help texts are built with String.Format, e.g. "Lohn Netto vor Abzug von
        ' Abschlagsrechnungen".
        DatenEmpfänger.SetHilfetext("Gesamt.Lohn.Netto", String.Format("{0} {1} vor Abzug von Abschlagsrechnungen", "Lohn", "Netto"))
        DatenEmpfänger.SetHilfetext("Gesamt.Lohn.Brutto", String.Format("{0} {1} vor Abzug von Abschlagsrechnungen", "Lohn", "Brutto"))
        DatenEmpfänger.SetHilfetext("Gesamt.Lohn.MwSt", String.Format("{0} {1} vor Abzug von Abschlagsrechnungen", "Lohn", "MwSt"))

        DatenEmpfänger.SetHilfetext("Gesamt.Material.Netto", String.Format("{0} {1} vor Abzug von Abschlagsrechnungen", "Material", "Netto"))
        DatenEmpfänger.SetHilfetext("Gesamt.Material.Brutto", String.Format("{0} {1} vor Abzug von Abschlagsrechnungen", "Material", "Brutto"))
        DatenEmpfänger.SetHilfetext("Gesamt.Material.MwSt", String.Format("{0} {1} vor Abzug von Abschlagsrechnungen", "Material", "MwSt"))

        ' Gesamt.Material includes Sonderleistung. Gesamt.Gesamt below adds Lohn, Stundenlohn,
        ' Material and Sonderleistung, but not Fremd.
        DatenEmpfänger.SetVariable("Gesamt.Material.Netto", MaterialGesamtDW_VorABRech.Netto + SonderleistungGesamtDW_VorABRech.Netto, , True)
        DatenEmpfänger.SetVariable("Gesamt.Material.Brutto", MaterialGesamtDW_VorABRech.Brutto + SonderleistungGesamtDW_VorABRech.Brutto, , True)
        DatenEmpfänger.SetVariable("Gesamt.Material.MwSt", MaterialGesamtDW_VorABRech.MWST + SonderleistungGesamtDW_VorABRech.MWST, , True)
        DatenEmpfänger.SetVariable("Gesamt.Gesamt.Netto", LohnGesamtDW_VorABRech.Netto _
            + StundenlohnGesamtDW_VorABRech.Netto _
            + MaterialGesamtDW_VorABRech.Netto _
            + SonderleistungGesamtDW_VorABRech.Netto, , True)
        DatenEmpfänger.SetVariable("Gesamt.Gesamt.Brutto", LohnGesamtDW_VorABRech.Brutto _
            + StundenlohnGesamtDW_VorABRech.Brutto _
            + MaterialGesamtDW_VorABRech.Brutto _
            + SonderleistungGesamtDW_VorABRech.Brutto, , True)
        DatenEmpfänger.SetVariable("Gesamt.Gesamt.MwSt", LohnGesamtDW_VorABRech.MWST _
            + StundenlohnGesamtDW_VorABRech.MWST _
            + MaterialGesamtDW_VorABRech.MWST + SonderleistungGesamtDW_VorABRech.MWST, , True)
        DatenEmpfänger.SetVariable("Projektbezeichnung", Projektbezeichnung, "", True, True, True)
        ' The discount rate is formatted to two decimals, e.g. 2 becomes "2.00" in the current
        ' culture.
        DatenEmpfänger.SetVariable("SkontoSatz", Format(SkontoSatz, "0.00"), "<SkontoSatz>", False, True, False)

        'Codierung ungewiss...
        If FormNummer = Z_Seitenvorschub Then
            ' Choose picks BlockWert01 to BlockWert06 by their 1-based index. It evaluates all its
            ' arguments on each pass, so KundenNrFürDruck runs six times. For Z_Seitenvorschub,
            ' slot 2 is VorgangNr and slot 3 is strSonstKey; the other branch swaps these two.
            For I = 1 To 6
                DatenEmpfänger.SetVariable("BlockWert0" & I, CStr(Choose(I, Gewerk, VorgangNr, strSonstKey, KundenNrFürDruck, Sachbearbeiter, DruckDatumFormatiert)), "<BlockWert0" & I & ">")
            Next
        Else
            For I = 1 To 6
                'Die Kopfzeilen dieses Dokuments enthalten einen anderen Text als beim 
                'Betrag, Kundennummer ander Stelle
                DatenEmpfänger.SetVariable("BlockWert0" & I, CStr(Choose(I, Gewerk, strSonstKey, VorgangNr, KundenNrFürDruck, Sachbearbeiter, DruckDatumFormatiert)), "<BlockWert0" & I & ">")
            Next
        End If

        ' Regie-specific variables are added after the common ones.
        DefineRegieVariablen(DatenEmpfänger, DesignModus)

        ' Without a stored bank connection, a new provider named "Bankverbindung" registers the
        ' variables with design mode forced to True, whatever DesignModus is.
        If Not objBankverbindung Is Nothing Then
            objBankverbindung.DruckVariablenDefinieren("Bankverbindung", DatenEmpfänger, DesignModus)
        Else
            Dim BV As New clsBankverbindungProvider("Bankverbindung")
            BV.DruckVariablenDefinieren(DatenEmpfänger, True)
        End If

        ' The Byte counter runs the loop body for 1, 2 and 3, defining GiroCode.Verwendung1 to
        ' GiroCode.Verwendung3. Design mode gets empty strings; otherwise each text is built from
        ' the matching preset.
        Dim i8 As Byte = 1
        Do
            If DesignModus Then
                DatenEmpfänger.SetVariable("GiroCode.Verwendung" & i8, "")
            Else
                DatenEmpfänger.SetVariable("GiroCode.Verwendung" & i8, GiroCodeVerwendungszweckAufbauen(i8))
            End If
            i8 += CByte(1)
        Loop While i8 <= 3

        ' The GiroCode amount is the net NachABRech sum of Lohn, Material and Fremd, passed
        ' through GiroCodeFormatBetrag, e.g. 1234.50 becomes "1234.5".
        DatenEmpfänger.SetVariable("GiroCode.BetragFormatiert", GiroCodeFormatBetrag(LohnGesamtDW_NachABRech.Netto + MaterialGesamtDW_NachABRech.Netto + FremdGesamtDW_NachABRech.Netto), , True)
#End Region

    End Sub


    ''' <summary>
    ''' Reads preset "txtDebiZweck" plus Nr, e.g. "txtDebiZweck2", and replaces bracketed tokens
    ''' with values of the current document and of objAdr1. If the preset is blank or only
    ''' whitespace, it is returned unchanged without any replacement.
    ''' </summary>
    Friend Function GiroCodeVerwendungszweckAufbauen(ByVal Nr As Byte) As String
        Dim txt As String = ""
        txt = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("txtDebiZweck" & Nr, "")
        If txt.Trim <> "" Then
            ' Each Replace starts at position 1, uses count -1 for all occurrences and compares as
            ' text, so "[kdnr]" matches as well. Non-string values are converted to text
            ' implicitly.
            txt = Replace(txt, "[AdrGruppe]", objAdr1.AdrGruppe, 1, -1, CompareMethod.Text)
            txt = Replace(txt, "[AdrNummer]", objAdr1.AdrNummer, 1, -1, CompareMethod.Text)
            ' [AdrNummer], [KdNr] and [KundNummer] all produce the same address number.
            txt = Replace(txt, "[KdNr]", objAdr1.AdrNummer, 1, -1, CompareMethod.Text)
            txt = Replace(txt, "[KundNummer]", objAdr1.AdrNummer, 1, -1, CompareMethod.Text)
            txt = Replace(txt, "[Bankeinzug]", objAdr1.Bankeinzug, 1, -1, CompareMethod.Text)
            ' The gross sum is turned into text using the current culture, unlike the
            ' dot-normalised GiroCode amount.
            txt = Replace(txt, "[DruckBetrag]", LohnGesamtDW_NachABRech.Brutto + MaterialGesamtDW_NachABRech.Brutto + FremdGesamtDW_NachABRech.Brutto, 1, -1, CompareMethod.Text)
            txt = Replace(txt, "[Druckwährung]", Druckwährung, 1, -1, CompareMethod.Text)
            ' [Hauswährung] is filled with the print currency as well.
            txt = Replace(txt, "[Hauswährung]", Druckwährung, 1, -1, CompareMethod.Text)
            txt = Replace(txt, "[ExtBemerkung]", objAdr1.ExterneBemerkung, 1, -1, CompareMethod.Text)
            txt = Replace(txt, "[IntBemerkung]", objAdr1.InterneBemerkung, 1, -1, CompareMethod.Text)
            txt = Replace(txt, "[Konto]", Konto, 1, -1, CompareMethod.Text)
            txt = Replace(txt, "[Kostenstelle]", Kostenstelle, 1, -1, CompareMethod.Text)
            ' [Mahnen] always becomes the text of False, and [UST] below is removed.
            txt = Replace(txt, "[Mahnen]", False, 1, -1, CompareMethod.Text)
            txt = Replace(txt, "[RechDatum]", DruckDatum, 1, -1, CompareMethod.Text)
            txt = Replace(txt, "[RechNr]", strSonstKey, 1, -1, CompareMethod.Text)
            txt = Replace(txt, "[RechnungVon]", Herkunft, 1, -1, CompareMethod.Text)
            txt = Replace(txt, "[Sachbearbeiter]", Sachbearbeiter, 1, -1, CompareMethod.Text)
            txt = Replace(txt, "[Skontoziel]", Skontoziel, 1, -1, CompareMethod.Text)
            txt = Replace(txt, "[UST]", "", 1, -1, CompareMethod.Text)
            txt = Replace(txt, "[VorgNr]", AuftragNr, 1, -1, CompareMethod.Text)
            txt = Replace(txt, "[Zahlungsziel]", Zahlungsziel, 1, -1, CompareMethod.Text)
            ' The tokens are "[Userdef1]" to "[Userdef12]" without a leading zero. The closing
            ' bracket keeps "[Userdef1]" from matching inside "[Userdef10]".
            For I = 1 To 12
                txt = Replace(txt, "[Userdef" & I & "]", Choose(I, objAdr1.Userdef01, objAdr1.Userdef02, objAdr1.UserDef03, objAdr1.UserDef04, objAdr1.UserDef05, objAdr1.UserDef06, objAdr1.UserDef07, objAdr1.UserDef08, objAdr1.UserDef09, objAdr1.UserDef10, objAdr1.UserDef11, objAdr1.UserDef12), 1, -1, CompareMethod.Text)
            Next
        End If
        Return txt
    End Function
    ''' <summary>
    ''' Formats the amount with two decimals, turns a comma into a dot, then strips trailing zeros
    ''' and a trailing dot while a dot is still present. For example, "1234,50" becomes "1234.5",
    ''' and "100.00" becomes "100." and then "100". Zeros before the decimal point are kept because
    ''' the loop stops once the dot is gone.
    ''' </summary>
    Friend Function GiroCodeFormatBetrag(ByVal RechBetrag As Double) As String
        Dim txt As String = Trim(Format(RechBetrag, "0.00"))
        txt = Replace(txt, ",", ".",,, CompareMethod.Text)
        If InStr(txt, ".", CompareMethod.Text) > 0 Then
            While InStr(txt, ".", CompareMethod.Text) > 0 AndAlso (Right(txt, 1) = "0" Or Right(txt, 1) = ".")
                txt = Left(txt, txt.Length - 1)
            End While
        End If
        Return txt
    End Function

    ''' <summary>
    ''' The name combines the local program path, "tmpZUGFERD", a timestamp from the current time
    ''' and ".xml". Two calls within the same second give the same name.
    ''' </summary>
    Public Function CreateZUGFeRD_TempDateiname() As String
        Return Quatero.Basis.App.ProgPfad.LokalerPfad & "tmpZUGFERD" & Format(Date.Now, "yyddmmHHmmss") & ".xml"
    End Function
    ''' <summary>
    ''' Creates an element named NodeName with Wert as its only text child and returns it without
    ''' inserting it into the document, so the caller must append it. With no return type declared,
    ''' the result is typed as Object.
    ''' </summary>
    Private Function CreateTextNode(objXMLOut As System.Xml.XmlDocument, NodeName As String, Wert As String)
        Dim objT As System.Xml.XmlNode
        objT = objXMLOut.CreateElement(NodeName)
        objT.AppendChild(objXMLOut.CreateTextNode(Wert))
        CreateTextNode = objT
    End Function

    ''' <summary>
    ''' Kundennummer, die im Bereich der Datumsfelder für "Betrag/Kundennummer/RechnungNr/Datum" ausgewiesen wird.
    ''' </summary>
    Public Overridable Function KundenNrFürDruck() As String
        ' Only the StundenLohn, Zuschlag and ZwischenSumme states may combine the address number
        ' with the account; every other state prints the address number alone.
        If (VorgangStatus = Z_StundenLohn OrElse VorgangStatus = Z_Zuschlag) OrElse _
            VorgangStatus = Z_ZwischenSumme Then
            ' An empty Konto short-circuits before IsNumeric and CLng run. A numeric account that
            ' differs from the address number is appended, e.g. 1001 with "2005" gives
            ' "1001/2005".
            If Konto <> "" AndAlso IsNumeric(Konto) AndAlso objAdr1.AdrNummer <> CLng(Konto) Then
                Return objAdr1.AdrNummer & "/" & Konto
            Else
                Return objAdr1.AdrNummer
            End If
        Else
            Return objAdr1.AdrNummer
        End If
    End Function

    ''' <summary>
    ''' The base implementation returns an empty string; derived classes can override it.
    ''' </summary>
    Public Overridable Function VortexteHistorie() As String
        Return ""
    End Function

#End Region


End Class
