' Defines the design-time data for the dunning letter form so a report designer has names, types
' and sample values to work with. LoadFormtyp replaces the three field stores with new empty ones.
' It adds the shared "Adresse" definitions to both the variables and the fields through the
' address provider, then adds letter-level variables and per-line fields with sample values. It
' returns True.
Imports quatero.Druckengine.clsFormulartypDesignVarsFields
Imports quatero.Druckengine.Interfaces
Imports quatero.Basis
Imports Quatero.Druckengine.Buchungen
Imports combit.ListLabel25

Public Class clsMahnungDesignVarsFields
    Inherits clsFormulartypDesignVarsFields
    ''' <summary>
    ''' Each call discards whatever the stores held before, so definitions never accumulate across
    ''' calls.
    ''' </summary>
    Public Overrides Function LoadFormtyp(ByVal FormNr As evrovanFormularTyp, ByVal VorlageNr As Integer, ByVal TabPrefixTabelle As String) As Boolean
        DataVariablen = New LLFeldSpeicher
        DataFelder = New LLFeldSpeicher
        DataVariablenFaxnummern = New LLFeldSpeicher

        ' The same address definitions go into both stores, so a layout can use them either as
        ' variables or inside a list. DataVariablenFaxnummern receives nothing here and stays
        ' empty.
        Dim AdressProv = New clsBaseAdressenLLProvider
        AdressProv.DruckVariablenDefinieren("Adresse", DataVariablen, True, True)
        AdressProv.DruckVariablenDefinieren("Adresse", DataFelder, True, True)

        ' Variables describe the letter as a whole. Numeric entries get "0" or "1" as samples, and
        ' Date_OLE entries get today's date converted by CStr, which follows the current culture's
        ' date format.
        With DataVariablen
            .Add("AbsenderSichtfenster", "Absender Sichtfenster", "", LlFieldType.Text, "", False, False)
            .Add("AnschriftEmpfänger", "Anschrift des Empfängers", "", LlFieldType.Text, "", False, False)
            .Add("AnzahlRechnungen", "1", "1", LlFieldType.Numeric, "", True, False)
            .Add("Betrefftext", "Betrefftext", "", LlFieldType.Text, "", True, False)
            .Add("Briefanrede", "Briefanrede", "", LlFieldType.Text, "", True, False)
            .Add("Druckdatum", CStr(Date.Today), "", LlFieldType.Date_OLE, "", True, True)
            .Add("Druckwährung", "€", "", LlFieldType.Text, "", True, False)
            .Add("KUNDENNUMMER", "1234", "", LlFieldType.Text, "", True, True)
            .Add("KundenNr", "1234", "", LlFieldType.Text, "", True, True)
            .Add("Mahngebühren", "0", "", LlFieldType.Numeric, "", True, False)
            .Add("Mahnstufe", "1", "", LlFieldType.Numeric, "", True, True)
            .Add("MahnstufenText", "", "", LlFieldType.Text, "", True, True)
            .Add("OffenerBetrag", "0", "", LlFieldType.Numeric, "", True, False)
            .Add("Sachbearbeiter", "", "", LlFieldType.Text, "", True, False)
            .Add("Schlusstext", "", "", LlFieldType.Text, "", False, False)
            .Add("Vortext", "", "", LlFieldType.Text, "", False, False)
            .Add("Verzugszinsen", "0", "", LlFieldType.Numeric, "", True, False)
            ' Zahlziel is the only entry that passes an eighth argument to Add.
            .Add("Zahlziel", CStr(Date.Today), CStr(Date.Today), LlFieldType.Date_OLE, "", True, False, False)
            .Add("Mahnvorgang.Beginn", CStr(Date.Today), CStr(Date.Today), LlFieldType.Date_OLE, "", True, True)
            .Add("Mahnvorgang.Letzte", CStr(Date.Today), CStr(Date.Today), LlFieldType.Date_OLE, "", True, True)
        End With

        ' Fields describe the individual lines of the list. Most entries give only a name, or a
        ' name and a sample, and take the optional defaults of Add for everything else.
        With DataFelder
            .Add("AbsenderSichtfenster", "Absender Sichtfenster")
            .Add("Abzüge", "0", "0", LlFieldType.Numeric)
            .Add("AnschriftEmpfänger", "Anschrift des Empfängers")
            .Add("AnzahlRechnungen", "1", "1", LlFieldType.Numeric)
            .Add("Betrefftext", "Betrefftext")
            .Add("Briefanrede", "Briefanrede")
            .Add("BruttoBetrag", "1", "0", LlFieldType.Numeric)
            .Add("DatumLetzteFrist", , , LlFieldType.Date_OLE)
            .Add("DatumLetztZahlungsEingang", , , LlFieldType.Date_OLE)
            .Add("Druckdatum", CStr(Date.Today), , LlFieldType.Date_OLE)
            .Add("Druckwährung", "€")
            .Add("ExterneBemerkung")
            ' These two sample dates are fixed literal strings, unlike the CStr(Date.Today)
            ' samples, so they are not adjusted to the current culture.
            .Add("FälligDatum", "01.01.2011", , LlFieldType.Date_OLE)
            .Add("KundenNr", "1234")
            .Add("Mahngebühren", "0", , LlFieldType.Numeric)
            .Add("Mahnstufe", "1", , LlFieldType.Numeric)
            .Add("MahnstufenText")
            .Add("OffenerBetrag", "0", , LlFieldType.Numeric)
            .Add("RechnungDatum", "10.12.2012", , LlFieldType.Date_OLE)
            .Add("RechnungNr", "1234")
            .Add("Sachbearbeiter")
            .Add("Schlusstext")
            .Add("Vortext")
            .Add("Verzugszinsen", "0", , LlFieldType.Numeric)
            .Add("Zahlziel", CStr(Date.Today), CStr(Date.Today), LlFieldType.Date_OLE)
            .Add("ZahlBetrag", "0", , LlFieldType.Numeric)
            .Add("Zeilentyp")

            ' Three numbered print dates, _1 to _3, are offered as separate fields rather than as
            ' a list.
            .Add("Mahnvorgang.Druckdatum_1", CStr(Date.Today), , LlFieldType.Date_OLE)
            .Add("Mahnvorgang.Druckdatum_2", CStr(Date.Today), , LlFieldType.Date_OLE)
            .Add("Mahnvorgang.Druckdatum_3", CStr(Date.Today), , LlFieldType.Date_OLE)
        End With

        Return True
    End Function

End Class
