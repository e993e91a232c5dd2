' Supplies the print engine with the data for one work order. SetRegieVorgangNr reads the order
' header row and fills the texts, payment terms, VAT, four address objects and the detail rows,
' then resolves placeholders in the texts. DruckVariablenDefinieren and DruckfelderDefinieren hand
' those values to the report. For form numbers 140 and 150 they also feed extra data sources:
' technician hours, work descriptions and checklists. DetailEOF works with DruckfelderDefinieren
' so that these sources are emitted once, on the first detail pass (intCurLineDetails = 0). The
' technician-hours DataSet is cached on the instance and shared by the row count and the row
' output.
Option Compare Text

Imports Quatero.Docbox.Allgemein
Imports Quatero.Projektauftrag.Datenzugriff
Imports quatero.DebugOutput

Public Class clsRegieDatenProvider
    Inherits clsBaseProjektRegieDatenProvider


    ''' <summary>
    ''' Invoice number from the header's RechnungNummer. It is set before SetRegieVorgangNr runs its
    ''' own placeholder pass, so that pass can see it. It also becomes strSonstKey, which the PDF
    ''' file name uses for status 2 and 4.
    ''' </summary>
    Private strRechnungNr As String = ""
    ''' <summary>
    ''' When any of these four flags is True, SetRegieVorgangNr still creates the matching address
    ''' object but fills none of its values from the header row.
    ''' </summary>
    Property Adr1Unterdrücken As Boolean = False
    Property Adr2Unterdrücken As Boolean = False
    Property Adr3Unterdrücken As Boolean = False
    Property Adr4Unterdrücken As Boolean = False


    ''' <summary>
    ''' Lazily filled by LoadMonteurStunden on first use and reused afterwards, so the count and the
    ''' printed rows come from the same query result.
    ''' </summary>
    Dim objDSMonteurStunden As DataSet

    ' für ClickUp-9863 Abschnitt 27
    Friend objRegieSpezialVars As quatero.Druckengine.Interfaces.clsRegieSpezialDruckvariablen = Nothing

    ''' <summary>
    ''' Holds the header's SonderBemerkung and is exposed read-only through ExterneBemerkungRegie.
    ''' It is an empty string until an order header is found.
    ''' </summary>
    Dim strExterneBemerkungRegie As String = ""

    ''' <summary>
    ''' Builds the path from AuftragNr, not VorgangNr. For AuftragNr "R100" the result is DatenPfad
    ''' &amp; "Regieauftrag\R100\Files\Unterschrift.png".
    ''' </summary>
    Public Overrides Function DefaultDateinameUnterschriftBild() As String
        Return ProgVars.DatenPfad & "Regieauftrag\" & AuftragNr & "\Files\Unterschrift.png"
    End Function

    Public Overrides Sub Vorgang_AfterPrinting()

    End Sub

    ''' <summary>
    ''' Returns the stored setting "Warenkorb_LogoDatei". It is read only in print mode and only for
    ''' forms 140 and 150.
    ''' </summary>
    Private Function LogoVonWebservice() As String
        Return quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Warenkorb_LogoDatei")
    End Function

    ''' <summary>
    ''' Queries once per instance, ordered by LfdNr so the hours print in sequence. By the time it
    ''' runs after SetRegieVorgangNr, VorgangNr already has its single quotes doubled.
    ''' </summary>
    Private Function LoadMonteurStunden() As DataSet
        If objDSMonteurStunden Is Nothing Then
            objDSMonteurStunden = quatero.Basis.Datenbank.SqlConnect.OpenDataset("SELECT * FROM KT_ABA_Online_Stunden WHERE KopfNummer='" & VorgangNr & "' ORDER BY LfdNr")
        End If
        Return objDSMonteurStunden
    End Function

    ''' <summary>
    ''' Row count of the cached hours table. Calling it triggers the load if the table is not loaded
    ''' yet.
    ''' </summary>
    Private Function AnzahlMonteurStunden() As Integer
        Dim ds As DataSet

        ds = LoadMonteurStunden()
        Return ds.Tables(0).Rows.Count
    End Function

    ''' <summary>
    ''' Only form numbers 140 and 150 receive the hours, work-text and checklist data sources. For
    ''' every other form, those code paths are skipped.
    ''' </summary>
    Private Function OnlineMonteurStundenÜbergeben() As Boolean
        Return (FormNummer = 140) Or (FormNummer = 150)
    End Function

    ''' <summary>
    ''' Sends two separate records. Source 2 carries the work still to do, and source 3 carries the
    ''' work done. In print mode each record is printed immediately and its text field is then
    ''' cleared, so the following records do not repeat it. In design mode the fields are only
    ''' declared.
    ''' </summary>
    Private Sub AuszuführendeArbeitenÜbergeben(ByVal DatenEmpfänger As clsLLDruckDatenEmpfänger, ByVal DesignModus As Boolean)
        DatenEmpfänger.SetField("Datenquelle", 2)
        DatenEmpfänger.SetField("Arbeitsstelle.DurchzuführendeArbeiten", DurchzuführendeArbeiten)
        If Not DesignModus Then
            DatenEmpfänger.LLPrintFields()
            DatenEmpfänger.SetField("Arbeitsstelle.DurchzuführendeArbeiten", "")
        End If
        DatenEmpfänger.SetField("Datenquelle", 3)
        DatenEmpfänger.SetField("Arbeitsstelle.DurchgeführteArbeiten", DurchgeführteArbeiten)
        If Not DesignModus Then
            DatenEmpfänger.LLPrintFields()
            DatenEmpfänger.SetField("Arbeitsstelle.DurchgeführteArbeiten", "")
        End If
    End Sub

    ''' <summary>
    ''' Source 4 carries the checklist values. They are empty in design mode or when no special
    ''' variables were supplied. In print mode the record is closed with DruckZeileAbschließen
    ''' instead of LLPrintFields.
    ''' </summary>
    Private Sub ChecklisteÜbergeben(ByVal DatenEmpfänger As clsLLDruckDatenEmpfänger, ByVal DesignModus As Boolean)
        DatenEmpfänger.SetField("Datenquelle", 4)
        If (objRegieSpezialVars Is Nothing) OrElse DesignModus Then
            DatenEmpfänger.SetField("Checkliste.Bezeichnung", "")
            DatenEmpfänger.SetField("Checkliste.CheckTabelleHTML", "")
            DatenEmpfänger.SetField("ChecklisteIndividuell.Bezeichnung", "")
            DatenEmpfänger.SetField("ChecklisteIndividuell.CheckTabelleHTML", "")

        Else
            With objRegieSpezialVars
                DatenEmpfänger.SetField("Checkliste.Bezeichnung", .ChecklisteBezeichnung)
                DatenEmpfänger.SetField("Checkliste.CheckTabelleHTML", .ChecklisteHTMLTab)
                DatenEmpfänger.SetField("ChecklisteIndividuell.Bezeichnung", .ChecklisteIndividuellBezeichnung)
                DatenEmpfänger.SetField("ChecklisteIndividuell.CheckTabelleHTML", .ChecklisteIndividuellHTMLTab)
            End With
        End If
        If Not DesignModus Then DatenEmpfänger.DruckZeileAbschließen()
    End Sub

    ''' <summary>
    ''' Source 1 carries one record per technician-hours row. In design mode one sample record
    ''' declares each field with a typed example value, so the designer knows the field types. The
    ''' same address provider instance is reused for every row.
    ''' </summary>
    Private Sub MonteurStundenÜbergeben(ByVal DatenEmpfänger As clsLLDruckDatenEmpfänger, ByVal DesignModus As Boolean)
        Dim ds As DataSet
        Dim dr As DataRow
        Dim strPrefix As String = "OnlineStunden."
        Dim objBaseMA As New clsBaseAdressenLLProvider
        If DesignModus Then
            DatenEmpfänger.SetField("Datenquelle", 1)
            DatenEmpfänger.SetField(strPrefix & "VorgangNr", "1234")
            DatenEmpfänger.SetField(strPrefix & "LfdNr", 1)
            DatenEmpfänger.SetField(strPrefix & "Von", CDate("01.01.2013 10:00"))
            DatenEmpfänger.SetField(strPrefix & "Bis", CDate("01.01.2013 12:00"))
            DatenEmpfänger.SetField(strPrefix & "Dauer", 2.0)
            DatenEmpfänger.SetField(strPrefix & "MonteurNr", "Max Mustermann")
            DatenEmpfänger.SetField(strPrefix & "Kostenstelle", "123")
            DatenEmpfänger.SetField(strPrefix & "Pause", 0.0)
            DatenEmpfänger.SetField(strPrefix & "Bemerkung", "Bemerkung")
            DatenEmpfänger.SetField(strPrefix & "LfdNr_Termin", "01")
            DatenEmpfänger.SetField(strPrefix & "Verrechnet", False)
            DatenEmpfänger.SetField(strPrefix & "Zeittyp", 0)
            DatenEmpfänger.SetField(strPrefix & "ZeittypBezeichnung", "Arbeit")
            ' Lets the address provider declare its own fields under the "OnlineStunden.Monteur."
            ' prefix.
            objBaseMA.DruckFelderDefinieren(strPrefix & "Monteur.", DatenEmpfänger, DesignModus)
        Else

            ' In print mode, every printed record below is tagged as data source 1.
            DatenEmpfänger.SetField("Datenquelle", 1)

            ds = LoadMonteurStunden()
            For Each dr In ds.Tables(0).Rows
                DatenEmpfänger.SetField(strPrefix & "VorgangNr", dr("KopfNummer"))
                DatenEmpfänger.SetField(strPrefix & "LfdNr", dr("LfdNr"))
                DatenEmpfänger.SetField(strPrefix & "Von", dr("Von"))
                DatenEmpfänger.SetField(strPrefix & "Bis", dr("Bis"))
                DatenEmpfänger.SetField(strPrefix & "Dauer", dr("Dauer"))
                DatenEmpfänger.SetField(strPrefix & "MonteurNr", dr("Monteur"))
                ' Kostenstelle, Bemerkung and LfdNr_Termin are converted with ToString, so DBNull
                ' becomes an empty string. The other columns are passed on as they are.
                DatenEmpfänger.SetField(strPrefix & "Kostenstelle", dr("Kostenstelle").ToString)
                DatenEmpfänger.SetField(strPrefix & "Pause", dr("Pause"))
                DatenEmpfänger.SetField(strPrefix & "Bemerkung", dr("Bemerkung").ToString)
                DatenEmpfänger.SetField(strPrefix & "LfdNr_Termin", dr("LfdNr_Termin").ToString)
                DatenEmpfänger.SetField(strPrefix & "Verrechnet", dr("Verrechnet"))
                DatenEmpfänger.SetField(strPrefix & "Zeittyp", dr("Typ"))
                ' Typ 0, 1 and 2 map to Arbeit, Pause and Anfahrt. For any other Typ this row sets
                ' no ZeittypBezeichnung.
                Select Case dr("Typ")
                    Case 0
                        DatenEmpfänger.SetField(strPrefix & "ZeittypBezeichnung", "Arbeit")
                    Case 1
                        DatenEmpfänger.SetField(strPrefix & "ZeittypBezeichnung", "Pause")
                    Case 2
                        DatenEmpfänger.SetField(strPrefix & "ZeittypBezeichnung", "Anfahrt")
                End Select

                ' Points the shared address provider at the row's monteur value before its fields
                ' are written for this record.
                objBaseMA.SetAdrNummer(4, dr("monteur"))
                objBaseMA.DruckFelderDefinieren(strPrefix & "Monteur.", DatenEmpfänger, DesignModus)
                DatenEmpfänger.LLPrintFields()
            Next
        End If
    End Sub

    ''' <summary>
    ''' The base variables are defined first, so the assignments below override AnschriftEmpfaenger.
    ''' Vorlage3 is always registered empty. Other methods test IsVariableUsed("Vorlage3") to decide
    ''' whether the extra data sources are emitted.
    ''' </summary>
    Public Overrides Sub DruckVariablenDefinieren(ByVal DatenEmpfänger As quatero.Druckengine.Interfaces.IVariablenÜbergabe, ByVal DesignModus As Boolean)

        MyBase.DruckVariablenDefinieren(DatenEmpfänger, DesignModus)
        ' Without AnschriftDrucken the recipient block is sent as an empty string rather than left
        ' undefined.
        If AnschriftDrucken Then
            DatenEmpfänger.SetVariable("AnschriftEmpfaenger", objAdr1.AdresseAnschriftAufbauen(), "")
        Else
            DatenEmpfänger.SetVariable("AnschriftEmpfaenger", "", "")
        End If
        DatenEmpfänger.SetVariable("Vorlage3", "", "")

        ' Design mode declares OnlineStunden.Anzahl and Firmenlogo with neutral values. Print mode
        ' fills them with the real hours count and the configured logo. Both happen only for forms
        ' 140 and 150.
        If DesignModus Then

            If OnlineMonteurStundenÜbergeben() Then
                DatenEmpfänger.SetVariable("OnlineStunden.Anzahl", 0, "")
                DatenEmpfänger.SetVariable("Firmenlogo", "", "", False, False, False)
            End If

        Else


            If OnlineMonteurStundenÜbergeben() Then
                DatenEmpfänger.SetVariable("OnlineStunden.Anzahl", AnzahlMonteurStunden, "")
                ' Ab 28.12.2017: Logo kommt per Web.Service, wenn vorhanden, dann dieses, sonst das Standard-Firmenlogo.
                DatenEmpfänger.SetVariable("Firmenlogo", LogoVonWebservice(), "", False, False, False)
            End If

        End If
        ' 10.3.2013 - in Kleinteil steht eine Rechnungsnummer nur, wenn die Rechnung nachvollziehbar im FiBu drin ist
        DatenEmpfänger.SetVariable("RechnungNummer", strRechnungNr, "", True, True)
    End Sub

    ''' <summary>
    ''' For forms 140 and 150, the extra sources are sent before the base detail fields, in this
    ''' order: work texts (sources 2 and 3), then hours (source 1), then checklist (source 4).
    ''' </summary>
    Public Overrides Sub DruckfelderDefinieren(ByVal DatenEmpfänger As quatero.Druckengine.clsLLDruckDatenEmpfänger, ByVal DesignModus As Boolean)
        If OnlineMonteurStundenÜbergeben() Then

            ' intCurLineDetails = 0 marks the first detail pass, which DetailEOF keeps open for
            ' this purpose. This makes the extra sources appear only once per print and not on
            ' every detail line.
            If (intCurLineDetails = 0) Or DesignModus Then

                If DesignModus Then
                    DatenEmpfänger.SetField("OnlineStunden.Anzahl", 1)
                    AuszuführendeArbeitenÜbergeben(DatenEmpfänger, DesignModus)
                    MonteurStundenÜbergeben(DatenEmpfänger, DesignModus)
                    ChecklisteÜbergeben(DatenEmpfänger, True)
                Else
                    DatenEmpfänger.SetField("OnlineStunden.Anzahl", AnzahlMonteurStunden)
                    ' In print mode the extra sources are sent only when the template references
                    ' Vorlage3. OnlineStunden.Anzahl is set in either case.
                    If IsVariableUsed("Vorlage3") Then
                        AuszuführendeArbeitenÜbergeben(DatenEmpfänger, DesignModus)
                        MonteurStundenÜbergeben(DatenEmpfänger, DesignModus)
                        ChecklisteÜbergeben(DatenEmpfänger, False)
                    End If
                End If

            End If

        End If

        ' Runs for every form and pass, after any extra sources.
        MyBase.DruckfelderDefinieren(DatenEmpfänger, DesignModus)
    End Sub

    ''' <summary>
    ''' Maps VorgangStatus to the word used in PDF file names. Status 2 and 4 append strSonstKey,
    ''' which holds the invoice number. For example, status 2 with invoice "4711" gives
    ''' "Lieferschein_4711". Unmapped values give "Status-unbekannt".
    ''' </summary>
    Protected Overrides Function PDFDateinameStatusText() As String
        Select Case VorgangStatus
            Case 0
                Return "Angebot"
            Case 8
                Return "Auftrag"
            Case 2
                Return "Lieferschein_" & strSonstKey
            Case 4
                Return "Gutschrift_" & strSonstKey
            Case 1
                Return "Rechnung"
            Case 3
                Return "SRechnung"
            Case 7
                Return "WRechnung"
            Case 5
                Return "Arbeitsauftrag"
            Case 6
                Return "Wartungsauftrag"
            Case Else
                Return "Status-unbekannt"

        End Select
    End Function

    ''' <summary>
    ''' Returns the remark captured from SonderBemerkung in SetRegieVorgangNr, not a value from the
    ''' address objects.
    ''' </summary>
    Overrides ReadOnly Property ExterneBemerkungRegie As String
        Get
            Return strExterneBemerkungRegie
        End Get
    End Property

    ''' <summary>
    ''' Loads one order. It sets VorgangNr, feeds the partial amounts into the placeholder set and
    ''' reads the header from KleinteilKopf. It then fills the texts, terms, addresses and detail
    ''' rows. Finally it defines the print variables into the placeholder set and resolves
    ''' placeholders in the title and texts. If no header row exists, only a message is shown, and
    ''' the earlier assignments to VorgangNr and the partial amounts remain.
    ''' </summary>
    Public Overridable Sub SetRegieVorgangNr(ByVal Nummer As String)
        Dim ds As DataSet
        Dim dr As DataRow
        Dim cn As SqlClient.SqlConnection
        Dim objPZE As New clsPlatzhalterErsetzen
        cn = quatero.Basis.Datenbank.SqlConnect.GetSqlCon()
        VorgangNr = Nummer
        ' This must run before the placeholder replacements below, which read objPZE.
        ' objPZE("Par35Anteil_Netto") is also checked later.
        TeilbeträgeÜbergeben("TMPRegieDrucktabelle_Teilwerte", ProgVars.ProgID, "VorgangNr", Nummer, objPZE)

        ' Single quotes in Nummer are doubled and Nothing becomes an empty string before they
        ' enter the SQL literal.
        ds = quatero.Basis.Datenbank.SqlConnect.OpenDataset(cn, "SELECT * FROM KleinteilKopf WHERE Nummer='" & If(Nummer, "").Replace("'", "''") & "'")
        If ds.Tables(0).Rows.Count > 0 Then
            dr = ds.Tables(0).Rows(0)
            ' When the header flag is set and SonderBemerkung is not empty, the intro text becomes
            ' remark, line break, then Vortext. For example, "Key at caretaker" plus "Dear
            ' customer" gives the remark on one line and Vortext on the next.
            If CBool(dr("Vor_ExterneBemerkungDrucken")) AndAlso Not quatero.Basis.Datentypen.UtilString.IsStringLeer(dr("SonderBemerkung")) Then
                Vortext = quatero.Basis.Datentypen.UtilString.ConcatStrings({dr("Sonderbemerkung"), vbNewLine, dr("Vortext").ToString})
            Else
                Vortext = dr("Vortext").ToString
            End If
            Schlußtext = dr("SchlussText").ToString
            Zahltext = dr("Zahlbedingung").ToString
            ' A null Leerzeilen becomes 0.0. The Merker keeps a copy of the value as loaded.
            LeerzeilenZwischenPositionen = NotDBNull(dr("Leerzeilen"), 0.0)
            LeerzeilenZwischenPosMerker = LeerzeilenZwischenPositionen
            strExterneBemerkungRegie = dr("SonderBemerkung").ToString
            AuftragBemerkung = dr("Beschreibung").ToString

            ' Both month-end flags share one Try. If reading the first one fails, the second is
            ' not assigned either, and both keep their earlier values.
            Try
                SkontozielZuMonatsende = dr("SkontozielZuMonatsende")
                ZahlzielZuMonatsende = dr("ZahlzielZuMonatsende")
            Catch ex As Exception

            End Try
            ' For each of these terms, a missing or unconvertible column falls back to 0.
            Try
                Skontoziel = dr("Skontoziel")
            Catch ex As Exception
                Skontoziel = 0
            End Try
            Try
                SkontoSatz = dr("Skonto")
            Catch ex As Exception
                SkontoSatz = 0.0
            End Try
            ' Copied into the placeholder set so discount placeholders in the texts use the loaded
            ' rate.
            objPZE.SkontoSatz = Me.SkontoSatz

            Try
                ' The column name "Zahlungziel" is used as spelled here.
                Zahlungsziel = dr("Zahlungziel")
            Catch ex As Exception
                Zahlungsziel = 0
            End Try
            ' MWSTArt 4 later adds the reverse-charge text to the closing text.
            MWSTArt = dr("MWSTDruck")
            ' Paragraph13Rechnung forces a full VAT rate of 0. Otherwise the header value is
            ' multiplied by 100, so a stored 0.19 becomes 19.0. If that conversion fails, the rate
            ' is 0.
            If Paragraph13Rechnung = True Then
                MWSTSatzVoll = 0.0
            Else
                Try
                    MWSTSatzVoll = dr("MWST") * 100
                Catch ex As Exception
                    MWSTSatzVoll = 0.0
                End Try
            End If
            ' Art becomes VorgangStatus, which later selects the status word in PDF file names.
            VorgangStatus = dr("Art")
            Gewerk = dr("Gewerk").ToString
            Sachbearbeiter = dr("Sachbearbeiter").ToString
            Kostenstelle = dr("Kostenstelle_1").ToString
            Konto = dr("konto").ToString
            Gegenkonto = dr("Gegenkonto").ToString
            Try
                ' A null or unconvertible date falls back to 1 January 1900. ErteiltAm below uses
                ' the same fallback.
                LeistungsDatum = dr("Leistungsdatum")
            Catch ex As Exception
                LeistungsDatum = DateSerial(1900, 1, 1)
            End Try
            ErteiltDurch = dr("Erteilt_Durch").ToString
            ErteiltWie = dr("Erteilt_Wie").ToString
            Try
                ErteiltAm = dr("Erteilt_Am")
            Catch ex As Exception
                ErteiltAm = DateSerial(1900, 1, 1)
            End Try
            Try
                AusstattungNummer = dr("AusstattungsNummer")
            Catch ex As Exception
                AusstattungNummer = 0
            End Try
            Try
                RegieTermin = dr("Termin")
            Catch ex As Exception
                RegieTermin = ""
            End Try
            Try
                RegieZeit = dr("Zeit")
            Catch ex As Exception
                RegieZeit = ""
            End Try
            ' Assigned without a null check, unlike the columns wrapped in Try.
            VorherAnrufen = dr("VorherAnrufen")
            ProjektauftragNr = dr("ProjektNummer").ToString
            Monteur = dr("Monteur").ToString
            Try
                DurchzuführendeArbeiten = dr("ArbeitsauftragBemerkung")
            Catch ex As Exception
                DurchzuführendeArbeiten = ""
            End Try

            ' Ab 16.7.2013(?): Rabatt wird erkannt
            Try
                Rabatt = dr("Rabatt")
            Catch ex As Exception
                Rabatt = 0
            End Try

            Try
                ' A null IDBankverbindung becomes 0. Any exception here is ignored, and no bank
                ' connection is set.
                SetBankverbindung(quatero.Basis.Datentypen.UtilInt.NZ(dr("IDBankverbindung"), 0))
            Catch ex As Exception

            End Try

            ' Adresse 1 definieren

            Dim objAdrDaten1 As New clsRegieAdrDaten("Adresse1")
            ' The new object replaces objAdr1 before it is filled. When Adr1Unterdrücken is True,
            ' it stays an empty address named "Adresse1".
            With objAdrDaten1

                objAdr1 = objAdrDaten1

                ' This is set on every address object before any values are written.
                .ManuelleWerteHabenVorrang = True

                If Not Adr1Unterdrücken Then
                    ' Adr 1 kann der Auftraggeber sein, wenn Angebot, Auftrag, Lieferschein oder Gutschrift
                    ' In allen anderen Fällen der Förderer oder Mieter
                    ' In beiden Fällen die Kd-Nummer aus dem Kopf
                    .Nummer = dr("KundenNummer").ToString
                    ' The header column Name3 goes to zuHänden and Name4 goes to Name3, so the
                    ' field names do not match one to one.
                    .Anrede = dr("Anrede").ToString
                    .Suchname = dr("Suchname").ToString
                    .Name1 = dr("Name1").ToString
                    .Name2 = dr("Name2").ToString
                    .zuHänden = dr("Name3").ToString
                    .Name3 = dr("Name4").ToString
                    .Straße = dr("Strasse").ToString
                    .ZuHändenDrucken = dr("ZuHändenDrucken")
                    .PLZ = dr("PLZ").ToString
                    .Ort = dr("Ort").ToString
                    .Telefon = dr("Telefon").ToString
                    .VertretenDurch = dr("VertretenDurch").ToString
                    .Briefanrede = ""
                    .ExterneBemerkungRegie = dr("SonderBemerkung").ToString
                    ' The number lookup runs after the manual values have been assigned.
                    .SetAdrNummer(dr("Gruppe"), dr("KundenNummer"))
                End If
            End With

            ' Adresse 2 definieren
            objAdr2 = New clsRegieAdrDaten("Adresse2")

            ' Adresse 3 definieren
            objAdr3 = New clsRegieAdrDaten("Adresse3")

            ' Adresse 4 definieren
            objAdr4 = New clsRegieAdrDaten("Adresse4")

            ' The workshop address gets only a group and number lookup, and only when both columns
            ' are non-null. Otherwise Nummer is 0 and no lookup takes place.
            If Not Adr2Unterdrücken Then
                ' Adr 2 ist die Werkstatt
                ' In beiden Fällen die Kd-Nummer aus dem Kopf
                If Not (IsDBNull(dr("WB_Gruppe")) Or IsDBNull(dr("WB_KundenNummer"))) Then
                    objAdr2.ManuelleWerteHabenVorrang = True
                    objAdr2.SetAdrNummer(dr("WB_Gruppe"), dr("WB_KundenNummer"))
                Else
                    objAdr2.ManuelleWerteHabenVorrang = True
                    objAdr2.Nummer = 0

                End If
                objAdr2.VertretenDurch = dr("Vertretendurch").ToString
            End If

            ' Address 3 is filled from the B_ columns. Its number lookup runs only when both
            ' B_KundenNummer and B_Gruppe are non-null.
            If Not Adr3Unterdrücken Then
                objAdr3.ManuelleWerteHabenVorrang = True
                ' Adr 3 ist der Auftraggeber, wenn Arbeitsauftrag oder Wartungsauftrag
                ' Die Nummer von B_KundenNummer
                objAdr3.Anrede = dr("B_Anrede").ToString
                objAdr3.Suchname = dr("B_Suchname").ToString
                objAdr3.Name1 = dr("B_Name1").ToString
                objAdr3.Name2 = dr("B_Name2").ToString
                objAdr3.zuHänden = dr("B_Name3").ToString
                objAdr3.Straße = dr("B_Strasse").ToString
                objAdr3.PLZ = dr("B_PLZ").ToString
                objAdr3.Ort = dr("B_Ort").ToString
                objAdr3.Telefon = dr("B_Telefon").ToString
                objAdr3.VertretenDurch = dr("VertretenDurch").ToString
                If Not (IsDBNull(dr("B_KundenNummer")) Or IsDBNull(dr("B_Gruppe"))) Then
                    objAdr3.SetAdrNummer(dr("B_Gruppe"), dr("B_KundenNummer"))
                End If
                ' The cast succeeds here because objAdr3 was created above as a clsRegieAdrDaten.
                TryCast(objAdr3, clsRegieAdrDaten).ExterneBemerkungRegie = dr("SonderBemerkung").ToString
            End If

            ' Set even when Adr4Unterdrücken is True, so the object is configured the same way in
            ' both cases.
            objAdr4.ManuelleWerteHabenVorrang = True
            ' Adr 4 ist immer der Auftraggeber, die Nummer ist P_KundenNummer
            If Not Adr4Unterdrücken Then
                ' A null P_KundenNummer gives Nummer 0. The lookup below additionally requires
                ' P_Gruppe to be non-null.
                If Not IsDBNull(dr("P_KundenNummer")) Then
                    objAdr4.Nummer = dr("P_KundenNummer")
                Else
                    objAdr4.Nummer = 0
                End If
                objAdr4.Anrede = dr("P_Anrede").ToString
                objAdr4.Suchname = dr("P_SuchName").ToString
                objAdr4.Name1 = dr("P_Name1").ToString
                objAdr4.Name2 = dr("P_Name2").ToString
                objAdr4.Straße = dr("P_Strasse").ToString
                objAdr4.PLZ = dr("P_PLZ").ToString
                objAdr4.Ort = dr("P_Ort").ToString
                objAdr4.Land = dr("P_Land").ToString
                objAdr4.VertretenDurch = dr("VertretenDurch").ToString
                If Not (IsDBNull(dr("P_KundenNummer")) Or IsDBNull(dr("P_Gruppe"))) Then
                    objAdr4.SetAdrNummer(dr("P_Gruppe"), dr("P_KundenNummer"))
                End If
            End If
            ' 10.3.2013 - in Kleinteil steht eine Rechnungsnummer nur, wenn die Rechnung nachvollziehbar im FiBu drin ist
            objPZE.AddPlatzhalterItem(New clsPlatzhalterItem("[RechnungNr]", quatero.Basis.Datentypen.UtilString.NZ(dr("RechnungNummer"))))
            ' ClickUp-9863, Abschnitt 6
            MareonBarcode = dr("Mareon_Barcode").ToString
            ' Assigned as plain text through ToString, except Mareon_Mieterschaden and
            ' Mareon_Versicherungsfall, which are taken as stored.
            MareonJobNummer = dr("Mareon_RealJobNummer").ToString
            Mareon_AuftragsTyp = dr("Mareon_Auftragstyp").ToString
            Mareon_EPSchlüssel = dr("Mareon_EPSchlüssel").ToString
            Mareon_JobTyp = dr("Mareon_AuftragsTyp").ToString
            Mareon_Mieterschaden = dr("Mareon_Mieterschaden")
            Mareon_Versicherungsfall = dr("Mareon_Versicherungsfall")
            Mareon_RealSubUNR = dr("Mareon_RealSubUNR").ToString
            RegieTerminLfdNr = dr("AktuelleTerminNr").ToString
            RegieZeitspanne = dr("ZeitSpanne").ToString
            RegieHistorie = dr("HistorieText").ToString
            RegieMesswerte = dr("MesswerteText").ToString
            DurchgeführteArbeiten = dr("DurchgeführteArbeiten").ToString
            AusstattungBezeichnung = dr("AusstattungText").ToString
            ' Resets ds so a failed query leaves Nothing. This keeps the header DataSet from being
            ' mistaken for the equipment result.
            ds = Nothing
            Try
                ' Any exception, or a result without tables, leads to the empty defaults below.
                ds = quatero.Basis.Datenbank.SqlConnect.OpenDataset("SELECT * FROM #AdressenArbeitsaufträge WHERE AusstattungsNummer=" & AusstattungNummer)
                If ds.Tables.Count <= 0 Then
                    ds = Nothing
                End If
            Catch ex As Exception
                ds = Nothing
            End Try
            ' These values come from the first matching row. If there is no row or no result, the
            ' texts become empty strings and AusstattungBaumID becomes 0.
            If Not (ds Is Nothing) Then
                If ds.Tables(0).Rows.Count > 0 Then
                    With ds.Tables(0).Rows(0)
                        Neue_Fälligkeit = .Item("neue Fälligkeit").ToString()
                        Fälligkeitsbezeichnung = .Item("FälligkeitsBezeichnung").ToString()
                        Wartungszeitraum_von = .Item("Wartungszeitraum von").ToString()
                        Wartungszeitraum_bis = .Item("Wartungszeitraum bis").ToString()


                        AusstattungBaumID = .Item("BaumID")
                    End With
                Else
                    Neue_Fälligkeit = ""
                    Fälligkeitsbezeichnung = ""
                    Wartungszeitraum_von = ""
                    Wartungszeitraum_bis = ""
                    AusstattungBaumID = 0

                End If
            Else

                Neue_Fälligkeit = ""
                Fälligkeitsbezeichnung = ""
                Wartungszeitraum_von = ""
                Wartungszeitraum_bis = ""
                AusstattungBaumID = 0
            End If
            ' Set to today for every loaded order, independent of the header data.
            RegieTerminEnde = System.DateTime.Today
            ' Ende ClickUp-9863, Abschnitt 6

            Ausgabebezeichnung = "Regieauftrag " & VorgangNr
            ' The output name above still uses the original number. From here on, VorgangNr holds
            ' the quote-doubled form used in the SQL literals of the detail and hours queries. For
            ' example, "A'1" becomes "A''1".
            VorgangNr = VorgangNr.Replace("'", "''")

            ' Also copied into strSonstKey, which the file name for status 2 and 4 appends.
            strRechnungNr = quatero.Basis.Datentypen.UtilString.NZ(dr("RechnungNummer"))
            strSonstKey = strRechnungNr
            ' For label printing, only detail rows whose ControlString is '{}' are loaded.
            ' Otherwise every row for this order and ProgID is loaded, sorted by SortID.
            If DatenausgabeFürEtikettendruck Then
                DetailDaten = quatero.Basis.Datenbank.SqlConnect.OpenDataset(cn, "SELECT tmpRegieDrucktabelle.*, LfdNr as Longkey FROM tmpRegieDrucktabelle WHERE ControlString='{}' AND VorgangNr='" & VorgangNr & "' AND ProgID='" & ProgVars.ProgID & "' ORDER BY SortID")
            Else
                DetailDaten = quatero.Basis.Datenbank.SqlConnect.OpenDataset(cn, "SELECT tmpRegieDrucktabelle.*, LfdNr as Longkey FROM tmpRegieDrucktabelle WHERE VorgangNr='" & VorgangNr & "' AND ProgID='" & ProgVars.ProgID & "' ORDER BY SortID")
            End If

            ' The clerk's address is looked up by search name from the Sachbearbeiter column.
            objAdrSachbearbeiter = New clsProjektauftragAdresse1LLProvider
            TryCast(objAdrSachbearbeiter, clsProjektauftragAdresse1LLProvider).SetAdrSuchname(4, Me.Sachbearbeiter)

            ' Defines all print variables into objPZE in print mode, so each variable can serve as
            ' a placeholder. strRechnungNr is already set at this point. The replacements below
            ' depend on this step.
            DruckVariablenDefinieren(objPZE, False)
            DokumentTitel = objPZE.PlatzhalterErsetzen(objFormVariablen.DokumentTitel)
            Dim strAbsatz35a As String = ""

            ' The configured §35a text, with " " as default, is added only when the labour net or
            ' Par35Anteil_Netto is non-zero. Any exception while checking leaves it empty.
            Try
                ' ClickUp-9863, Abschnitt 17
                If Me.LohnGesamtDW_VorABRech.Netto <> 0 _
                    OrElse CDbl(objPZE("Par35Anteil_Netto")) <> 0.0 Then
                    strAbsatz35a = quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("§35aText", " ")
                End If
            Catch ex As Exception

            End Try

            ' For MWSTArt 4 the closing text becomes: §35a text, line break, reverse-charge text,
            ' two line breaks, then the original closing text. Other types skip the reverse-charge
            ' part.
            If MWSTArt = 4 Then
                Schlußtext = quatero.Basis.Datentypen.UtilString.ConcatStrings({strAbsatz35a, vbNewLine, quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("§13Text", "Steuerschuldnerschaft des Leistungsempfängers nach § 13b UStG."),
                                                                                vbNewLine & vbNewLine, Schlußtext})
            Else
                Schlußtext = quatero.Basis.Datentypen.UtilString.ConcatStrings({strAbsatz35a, vbNewLine, Schlußtext})
            End If

            Vortext = objPZE.PlatzhalterErsetzen(Vortext)
            Zahltext = objPZE.PlatzhalterErsetzen(Zahltext)
            ' Placeholders are replaced separately in the order's closing text and in the form's
            ' general closing text, and the two are then joined with a line break.
            Schlußtext = quatero.Basis.Datentypen.UtilString.ConcatStrings({objPZE.PlatzhalterErsetzen(Schlußtext), vbNewLine, objPZE.PlatzhalterErsetzen(objFormVariablen.AllgemeinSchlussText)})
            strBetreff = objPZE.PlatzhalterErsetzen(objFormVariablen.Kopftext)

        Else
            ' The properties keep whatever values they had before this call.
            MsgBox("Vorgang nicht gefunden!")
        End If
    End Sub

    ''' <summary>
    ''' Appends a detail row with neutral defaults. SortID and LfdNR take the row count after the
    ''' add, so with 5 existing rows the new row gets 6.
    ''' </summary>
    Private Sub AddDetailRow()
        Dim dr As DataRow

        ' The empty array creates a row without values, and every column used by the detail output
        ' is then set explicitly.
        DetailDaten.Tables(0).Rows.Add(New String() {})
        dr = DetailDaten.Tables(0).Rows(DetailDaten.Tables(0).Rows.Count - 1)
        dr("ProgID") = ProgVars.ProgID
        dr("VorgangNr") = VorgangNr
        dr("SortID") = DetailDaten.Tables(0).Rows.Count
        dr("LfdNR") = dr("SortID")
        dr("Zeilentyp") = 0
        dr("Bezeichnung") = ""
        dr("Menge") = 0
        dr("EP") = 0
        dr("GP") = 0
        dr("DruckMenge") = ""
        dr("DruckEP") = ""
        dr("DruckGP") = ""
        dr("Einheit") = ""
        dr("Position") = ""
        dr("TextAusDatei") = ""
        dr("BildAusDatei") = ""
        dr("MWSTSatz") = 0
        dr("IsPaketPos") = False
        dr("IsUnterPos") = False
        dr("ControlString") = ""
        dr("LohnEP") = 0
        dr("LohnGP") = 0
        dr("MaterialEP") = 0
        dr("MaterialGP") = 0
        dr("LohnGPRaw") = 0
        dr("MaterialGPRaw") = 0
        dr("InfoPreis") = ""
        dr("LohnMinEinzel") = 0
        dr("LohnMinGesamt") = 0
        dr("Bez1") = ""
        dr("Bez2") = ""
        dr("Bez3") = ""
        dr("NichtDrucken") = False
        dr("DruckLohnEP") = 0
        dr("DruckMaterialEP") = 0
        dr("Artikelnummer") = ""
        dr("BestellNummer") = ""
        dr("IsBeschreibungsPos") = False
        dr("Par35AnteilEP") = 0
        dr("Par35AnteilGP") = 0
        dr("Par35AnteilGPRaw") = 0
    End Sub

    ''' <summary>
    ''' Called from the base-level constructor so all address objects exist before any order is
    ''' loaded. SetRegieVorgangNr later replaces them with filled objects.
    ''' </summary>
    Friend Overridable Sub AdrObjekteErstellen()
        objAdr1 = New clsRegieAdrDaten("Adresse1")
        objAdr2 = New clsRegieAdrDaten("Adresse2")
        objAdr3 = New clsRegieAdrDaten("Adresse3")
        objAdr4 = New clsRegieAdrDaten("Adresse4")
        objAdrSachbearbeiter = New clsProjektauftragAdresse1LLProvider
    End Sub

    ''' <summary>
    ''' Decides whether the detail loop continues on the first pass. For form 140 or 150 with
    ''' Vorlage3 in use: if there are hours rows, it returns False. With no hours rows but checklist
    ''' fields used, it returns False at intCurLineDetails 0 and True at -1. Every other case defers
    ''' to the base.
    ''' </summary>
    Public Overrides Function DetailEOF() As Boolean
        If OnlineMonteurStundenÜbergeben() Then
            If Not (intCurLineDetails > 0) Then
                If IsVariableUsed("Vorlage3") Then
                    If AnzahlMonteurStunden() <= 0 Then
                        If IsFieldUsed("Checkliste.*") OrElse IsFieldUsed("ChecklisteIndividuell.*") Then
                            Return intCurLineDetails <> -1
                        End If
                    Else
                        Return False
                    End If
                End If
            End If
        Else
            ' For other forms, a template using Vorlage3 always gets at least one pass while
            ' intCurLineDetails is 0 or below.
            If (intCurLineDetails <= 0) Then
                If IsVariableUsed("Vorlage3") = True Then
                    Return False
                End If
            End If
        End If
        Return MyBase.DetailEOF()
    End Function

    ''' <summary>
    ''' Volles RegieDatenprovider mit allen Adressen incl. Baumautg-Nummer usw.
    ''' </summary>
    Public Sub New(ByVal VorgangNr As String, ByVal FormNummer As Integer, ByVal VorlageNr As Integer,
                   Optional ByVal Adr1Unterdrücken As Boolean = False, Optional ByVal Adr2Unterdrücken As Boolean = False,
                   Optional ByVal Adr3Unterdrücken As Boolean = False, Optional ByVal Adr4Unterdrücken As Boolean = False)
        ' Delegates with no special variables, so checklist fields print empty.
        Me.New(VorgangNr, FormNummer, VorlageNr, Adr1Unterdrücken, Adr2Unterdrücken, Adr3Unterdrücken, Adr4Unterdrücken, Nothing)

    End Sub

    Public Sub New(ByVal VorgangNr As String, ByVal FormNummer As Integer, ByVal VorlageNr As Integer,
                   ByVal Adr1Unterdrücken As Boolean, ByVal Adr2Unterdrücken As Boolean, ByVal Adr3Unterdrücken As Boolean, ByVal Adr4Unterdrücken As Boolean,
                   ByVal RegieSpezialVars As quatero.Druckengine.Interfaces.clsRegieSpezialDruckvariablen)
        Me.New(FormNummer, VorlageNr)
        Me.Adr1Unterdrücken = Adr1Unterdrücken
        Me.Adr2Unterdrücken = Adr2Unterdrücken
        Me.Adr3Unterdrücken = Adr3Unterdrücken
        Me.Adr4Unterdrücken = Adr4Unterdrücken

        ' Loads the order while objRegieSpezialVars is still unset. Loading does not read it; only
        ' the later checklist output does.
        SetRegieVorgangNr(VorgangNr)
        Me.objRegieSpezialVars = RegieSpezialVars


    End Sub

    ''' <summary>
    ''' Sets up the base, creates empty address objects and loads the design data for the form type
    ''' and template, but loads no order.
    ''' </summary>
    Public Sub New(ByVal FormNummer As Integer, ByVal VorlageNr As Integer)
        MyBase.New(FormNummer, VorlageNr, Nothing, Nothing, "quatero - Regieauftrag")

        AdrObjekteErstellen()

        ' Loads the design variables for this form number and template number.
        DesignData = New clsProjektauftragDesignVarsFields
        DesignData.LoadFormtyp(FormNummer, VorlageNr)
        ' Turns on signature output. DefaultDateinameUnterschriftBild supplies the image path.
        MitUnterschrift = True

    End Sub

    ''' <summary>
    ''' For VorgangNr "R100" and status 1, the result is DatenPfad &amp; "Regieauftrag\R100\FILES\"
    ''' plus today's date as yyMMdd, then "_Rechnung.pdf".
    ''' </summary>
    Public Overrides Function DefaultPDFDateiname() As String
        Return ProgVars.DatenPfad & "Regieauftrag\" & VorgangNr & "\FILES\" & Format(System.DateTime.Today, "yyMMdd") & "_" & PDFDateinameStatusText() & ".pdf"
    End Function

    ''' <summary>
    ''' Same as DefaultPDFDateiname but with an "eMail_" prefix before the date, so the mail copy
    ''' gets its own file name.
    ''' </summary>
    Public Overrides Function DefaultPDFDateinameFürMail() As String
        Return ProgVars.DatenPfad & "Regieauftrag\" & VorgangNr & "\FILES\eMail_" & Format(System.DateTime.Today, "yyMMdd") & "_" & PDFDateinameStatusText() & ".pdf"
    End Function

    Public Overrides ReadOnly Property Herkunft As Integer
        Get
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Performs no setup of its own, so no address objects or design data are created and no order
    ''' is loaded.
    ''' </summary>
    Public Sub New()

    End Sub

End Class
