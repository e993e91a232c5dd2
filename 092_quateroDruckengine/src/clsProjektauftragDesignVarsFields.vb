' Registers the variables and fields that the List & Label designer offers for a project-order
' form. LoadFormtyp creates fresh variable and field stores and defines four address blocks
' through clsBaseAdressenLLProvider. It adds BHAdr_ and PJAdr_ address variables and reads six
' block-label texts from the form-template row in Auftrag_Formular_Neu. It then adds fixed text,
' date and amount variables, plus numeric and text fields for the table lines. An SQL connection
' is opened for the template query and closed after all definitions are added.
Imports Quatero.Basis.Datenbank
Imports combit.ListLabel25

Public Class clsProjektauftragDesignVarsFields
    Inherits clsFormulartypDesignVarsFields
    '- Beschreibungen der Blockköpfe
    Private strBlockWert(6) As String

    Private strBlockLabel(6) As String

    ''' <summary>
    ''' Fills DataVariablen, DataFelder and DataVariablenFaxnummern from scratch and returns True
    ''' whenever it runs to the end. Database exceptions propagate to the caller.
    ''' </summary>
    Public Overrides Function LoadFormtyp(ByVal FormNr As clsFormulartypDesignVarsFields.evrovanFormularTyp, _
                                 ByVal VorlageNr As Integer, ByVal TabPrefixTabelle As String) As Boolean

        Dim MeineDaten As Data.DataSet
        Dim MeineZeile As Data.DataRow
        Dim i As Integer
        Dim j As Integer
        Dim strHeader1 As String

        ' Each name here becomes a text field of the table lines. Several of them, such as
        ' Vortext, Schlusstext and Zahltext, are also registered as variables below.
        Dim strSpaltenNamen As New List(Of String)(New String() {"ArtikelNummer", _
                                                                "BestellNummer", _
                                                                "Bezeichnung", _
                                                                "DruckEP", _
                                                                "DruckGP", _
                                                                "Einheit", _
                                                                "EPUnterstreichen", _
                                                                "GPUnterstreichen", _
                                                                "InfoPreis", _
                                                                "Menge", _
                                                                "MLBezeichnung", _
                                                                "MLPreis", _
                                                                "Position", _
                                                                "Schlusstext", _
                                                                "ÜbertragUnterdrücken", _
                                                                "Vortext", _
                                                                "VortextPermanent", _
                                                                "Zahltext", _
                                                                "Zeilentyp", _
                                                                "ZWStrich", _
                                                                "VortextAusgegeben", _
                                                                "quatero.ControlString"})

        ' Each name here becomes a numeric field.
        Dim MeineFelder As New List(Of String)(New String() {"AnzahlLohnMinEinzel", _
                                                             "AnzahlLohnMinGesamt", _
                                                             "BildBreite", _
                                                             "BildHöhe", _
                                                             "EP", _
                                                             "GP", _
                                                             "UnterPosition"})

        Dim strVarNamen As String

        Dim MyConnection As New SqlClient.SqlConnection(Quatero.Basis.Datenbank.SqlConnect.GetConnectionString)

        MyConnection.Open()

        ' New stores replace those from any earlier call, so loading repeatedly does not
        ' accumulate entries.
        DataVariablen = New clsFormulartypDesignVarsFields.LLFeldSpeicher
        DataFelder = New clsFormulartypDesignVarsFields.LLFeldSpeicher
        DataVariablenFaxnummern = New clsFormulartypDesignVarsFields.LLFeldSpeicher

        Dim MyAD As New clsBaseAdressenLLProvider

        '- Adressen aufbauen
        For i = 1 To 4
            ' Adds the address variables for the prefixes Adresse1 to Adresse4.
            Call MyAD.DruckVariablenDefinieren("Adresse" & i, DataVariablen, True, True)
        Next


        '- Adressvariablen für den Block der Bedarfsempfänger (0) und des Projektanschluß (1)
        For i = 1 To 2

            ' Pass 1 uses prefix "BHAdr_" and pass 2 uses "PJAdr_".
            strHeader1 = Choose(i, "BHAdr_", "PJAdr_")

            For j = 1 To 10
                ' Choose picks the j-th of ten names, giving for example "BHAdr_Name1" with the
                ' bare name "Name1" as its sample value.
                strVarNamen = Choose(j, "Anrede", "Fax", "Land", _
                                         "Name1", "Name2", "PLZ", _
                                         "Ort", "Straße", "Suchname", "Telefon")

                DataVariablen.Add(strHeader1 & strVarNamen, strVarNamen, strHeader1 & strVarNamen, LlFieldType.Unknown, False)
            Next
        Next

        '---------------------------------------------------------------------- Kopftext zum eigentlichen Bewegungsdatum --------------------------------
        MeineDaten = quatero.Basis.Datenbank.SqlConnect.OpenDataset(myConnection, "SELECT * FROM Auftrag_Formular_Neu WHERE FormStatus=" & FormNr & _
                                                                " AND FormNummer=" & VorlageNr)

        ' Only the first matching row is read. If none matches, the labels keep their previous
        ' contents: Nothing on the first call, or the values from an earlier load, because the
        ' array is a field. ToString turns DBNull into an empty string.
        If MeineDaten.Tables(0).Rows.Count > 0 Then
            MeineZeile = MeineDaten.Tables(0).Rows(0)
            '- Beschreibungen der Blockköpfe

            strBlockLabel(1) = MeineZeile("GewerkText").ToString
            strBlockLabel(2) = MeineZeile("AngebotNrText").ToString
            strBlockLabel(3) = MeineZeile("ProjektNrText").ToString
            strBlockLabel(4) = MeineZeile("KundenNrText").ToString
            strBlockLabel(5) = MeineZeile("SachbearbeiterText").ToString
            strBlockLabel(6) = MeineZeile("DatumText").ToString
        End If

        With DataVariablen
            '----------------------- Block-Label und Block-Wert -----------------------
            For j = 1 To 6
                ' j = 1 gives "BlockLabel01", whose sample value is the label text read from the
                ' template row.
                .Add("BlockLabel0" & j, _
                        strBlockLabel(j), _
                        "", _
                        LlFieldType.Text, "[BlockLabel0" & j & "]", False, False)

                ' The matching value variables start empty.
                .Add("BlockWert0" & j, _
                        "", _
                        "", _
                        LlFieldType.Text, "", False, False)
            Next
            '----------------------- Sonstige Variable --------------------------------
            .Add("AbsenderSichtfenster", _
                    "Absender Sichtfenster", _
                    "", _
                    LlFieldType.Text, "", False, False)


            '### 28.01.13
            '### Für Kundenindividuelle Zuordnung von frei definierbaren Formularfeldern
            .Add("AnschriftEmpfänger", _
                    "Anschrift des Empfängers", _
                    "", _
                        LlFieldType.Text, "", False, False)

            .Add("Betrefftext", _
                    "Betrefftext", _
                    "", _
                    LlFieldType.Text, "", False, False)

            .Add("Briefanrede", _
                    "Briefanrede", _
                    "", _
                    LlFieldType.Text, "", True, False)

            ' The sample value shown in the designer is the euro sign.
            .Add("Druckwährung", _
                    "€", _
                    "", _
                    LlFieldType.Text, "", True, False)

            ' "1234" is only a sample value for the designer.
            .Add("KundenNr", _
                     "1234", _
                     "", _
                     LlFieldType.Text, "", True, True)

            .Add("SonstKey", _
                        "", _
                        "", _
                        LlFieldType.Text, "", False, True)

            .Add("Schlusstext", _
                        "", _
                        "", _
                        LlFieldType.Text, "", False, False)

            ' Registered as numeric through the shorter overload, with 0 as its values.
            .Add("SchlußtextAusgegeben", _
                    0, 0, _
                    LlFieldType.Numeric)

            '### Ende Kundenspezifische Variablen
            .Add("Vortext", _
                        "", _
                        "", _
                        LlFieldType.Text, "", False, False)

            .Add("VortextPermanent", _
                        "", _
                        "", _
                        LlFieldType.Text, "", False, False)

            ' Registered as text with "0", although the same name also appears as a text field.
            .Add("VortextAusgegeben", _
                        "0", _
                        "0", _
                        LlFieldType.Text, "", False, False)


            .Add("Zahltext", _
                   "", _
                   "", _
                   LlFieldType.Text, "", False, False)

            '### Nur notwendig, falls man die RTF-Variante der Druckengine verwenden will, um die Dokumente in Word zu öffnen: '
            .Add("DokumentTitel", _
                    "", _
                    "", _
                    LlFieldType.Text, "", False, False)

            '. 16.03.06
            .Add("Druckdatum", _
                    Date.Today, _
                    "", _
                    LlFieldType.Date_OLE, _
                    "", _
                    True, True)

            .Add("Vorlage2", _
                    "", _
                    "", _
                    LlFieldType.Text)

            ' The sample "10" is a string, but the variable is typed as numeric.
            .Add("Zahlziel", _
                   "10", _
                   "", _
                   LlFieldType.Numeric, _
                   "", _
                   True, False)

            ' The Lohn and Material amount groups each get Netto, MWST and Brutto as numeric
            ' variables starting at 0.
            .Add("Beträge.Lohn.Netto", _
                   0, "0", _
                   LlFieldType.Numeric)
            .Add("Beträge.Lohn.MWST", _
                           0, "0", _
                           LlFieldType.Numeric)
            '### Ende Kundenspezifische Variablen
            .Add("Beträge.Lohn.Brutto", _
                   0, "0", _
                   LlFieldType.Numeric)

            '### 13.11.2013  Variablen für Materialberechnung mit MWSt.
            .Add("Beträge.Material.Netto", _
                               0, "0", _
                               LlFieldType.Numeric)
            .Add("Beträge.Material.MWST", _
                           0, "0", _
                           LlFieldType.Numeric)
            '### Ende Kundenspezifische Variablen
            .Add("Beträge.Material.Brutto", _
                           0, "0", _
                           LlFieldType.Numeric)

        End With
        '-------------- Felder
        With DataFelder
            ' UBound of the array is Count - 1, so the loop covers every name in the list.
            For j = 0 To UBound(MeineFelder.ToArray)
                .Add(MeineFelder(j), _
                 "", _
                 "", _
                 LlFieldType.Numeric)

            Next
            For j = 0 To UBound(strSpaltenNamen.ToArray)
                .Add(strSpaltenNamen(j), _
                       "", _
                       "", _
                       LlFieldType.Text)
            Next

            'Quatero-Interne Informationen, die seitens der Druckengine gesetzt werden
            .Add("Paketposition", _
                                "0", _
                                "0", _
                                LlFieldType.Boolean)

        End With
        ' The connection is closed only after all definitions have been added.
        MyConnection.Close()

        Return True

    End Function
End Class
