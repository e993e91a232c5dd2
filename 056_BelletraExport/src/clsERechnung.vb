' Builds one ebInterface invoice XML file from a single invoice header read from the database,
' then hands it to a dialog. SendeRechnung creates a fresh instance per call. PrepareRechnung
' loads the header through loadRechnungsDaten, requires exactly one match, has writeRechnungToFile
' produce the file and shows frmeRechnung with the header list and file name. The helpers
' writeStart, writeEbInterface and writeEnde all write to the shared m_SW stream, which exists
' only while writeRechnungToFile runs, so they must be called from there and in nested start/end
' pairs. Callers escape values; the helpers do not.
Imports System.Xml.Serialization
Imports System.IO
Imports System.Text
Imports Quatero.Basis.App
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datenbank

Public Class clsERechnung
    Dim m_SW As StreamWriter
    ''' <summary>
    ''' Nesting depth: writeStart raises it and writeEnde lowers it, so it returns to its starting
    ''' value when each start has a matching end.
    ''' </summary>
    Dim m_anzahlTabs As Integer = 0
    Private isDebugModus As Boolean

    ''' <summary>
    ''' Each call gets its own instance, so the writer and depth counter never carry over between
    ''' invoices; the debug flag is only passed on to the dialog.
    ''' </summary>
    Public Shared Function SendeRechnung(Nummer As String, isDebugModus As Boolean) As Boolean
        Dim objEB As New clsERechnung
        objEB.isDebugModus = isDebugModus
        Return objEB.PrepareRechnung(Nummer)
    End Function

    Private Function PrepareRechnung(Nummer As String) As Boolean

        Dim query As IQueryable(Of KleinteilKopf) = loadRechnungsDaten(Nummer)
        If query IsNot Nothing Then
            ' Count runs the query on the database; zero headers and several headers with this
            ' number both end as False without a message.
            If query.Count = 1 Then
                Dim RechnungsListe As New List(Of KleinteilKopf)
                Try
                    RechnungsListe = query.ToList

                Catch ex As Exception
                    MsgBox(ex.Message)
                    Return False
                End Try
                ' writeRechnungToFile returns an empty string only from its Catch block, after
                ' showing its own error message.
                Dim filename As String = writeRechnungToFile(RechnungsListe, Nummer)
                If Not filename = "" Then
                    ' ShowDialog blocks until the dialog closes, so result is read only after the
                    ' user has finished with it.
                    Dim objFrm As New frmeRechnung(RechnungsListe, filename, isDebugModus)
                    objFrm.ShowDialog()

                    Return objFrm.result
                Else
                    'nicht übertragen bzw. bereits übertragen
                    Return True
                End If

            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    Private Function loadRechnungsDaten(Nummer As String) As IQueryable(Of KleinteilKopf)

        Try
            Dim datenContext As New RechnungDataContext(SQLConnect.ConnectionString)
            ' The query is only built here and runs when the caller counts or lists it, so this
            ' Catch covers creating the context and building the query, not errors while reading
            ' rows.
            Dim Result As IQueryable(Of KleinteilKopf) = From Kopf As KleinteilKopf In datenContext.KleinteilKopf
                                                         Where Kopf.Nummer = Nummer

            Return Result

        Catch ex As Exception
            MsgBox("Fehler beim Laden der Rechnungsdaten." & vbNewLine & vbNewLine & ex.Message)
        End Try
        ' Reached only after the Catch, so a failure shows two messages and returns Nothing, which
        ' PrepareRechnung turns into False.
        MsgBox("LoadDaten fail")
        Return Nothing
    End Function

    Private Function writeRechnungToFile(Rechnung As List(Of KleinteilKopf), VorgangNr As String) As String
        Try
            Dim FilePfad As String = ProgPfad.DatenPfad & "eRechnung\"
            ' For VorgangNr R100 the file is named ebinterface_R100_ followed by the string from
            ' getDateStringForFilename and .xml, inside the eRechnung folder under the data path.
            Dim Dateiname As String = FilePfad & "ebinterface_" & VorgangNr & "_" & UtilString.getDateStringForFilename(True, False, False) & ".xml"
            If Not Directory.Exists(FilePfad) Then
                Directory.CreateDirectory(FilePfad)
            End If
            If File.Exists(Dateiname) Then
                File.Delete(Dateiname)
            End If

            Dim objFile As FileStream = File.Create(Dateiname)
            ' UTF8Encoding(False) writes no byte order mark, so the file begins directly with the
            ' XML declaration that states UTF-8.
            Dim objEncoding As New UTF8Encoding(False)
            m_SW = New StreamWriter(objFile, objEncoding)

            ' Only the first header is used; PrepareRechnung passes a list with exactly one entry.
            Dim objKleinKopf As KleinteilKopf = Rechnung(0)

            m_SW.Write("<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "UTF-8" & Chr(34) & "?>")
            ' The root element and its attributes are written directly rather than through
            ' writeStart; the writeEnde call for Invoice at the end closes it.
            m_SW.Write("<eb:Invoice xmlns:eb=" & Chr(34) & "http://www.ebinterface.at/schema/4p1/" & Chr(34) & " eb:GeneratingSystem=" & Chr(34) & "Demo File" & Chr(34) & " eb:DocumentType=" & Chr(34) & "Invoice" & Chr(34) & " eb:InvoiceCurrency=" & Chr(34) & "EUR" & Chr(34) & " eb:Language=" & Chr(34) & "ger" & Chr(34) & ">")

            'Rechngsdaten
            writeEbInterface("InvoiceNumber", xmlWert(objKleinKopf.RechnungNummer))
            writeEbInterface("InvoiceDate", Format(objKleinKopf.RechungsDatum.Value, "yyyy-MM-dd"))

            writeStart("Delivery")
            writeEbInterface("Date", Format(objKleinKopf.RechungsDatum.Value, "yyyy-MM-dd"))
            writeStart("Address")
            writeEbInterface("Salutation", UtilString.UmlauteErsetzenXML(objKleinKopf.Anrede))
            writeEbInterface("Name", UtilString.UmlauteErsetzenXML(objKleinKopf.SuchName))
            writeEbInterface("Street", UtilString.UmlauteErsetzenXML(objKleinKopf.Strasse))
            writeEbInterface("Town", xmlWert(objKleinKopf.Ort))
            writeEbInterface("ZIP", xmlWert(objKleinKopf.PLZ))
            ' The extra text becomes an attribute: writeEbInterface prefixes it with eb:, giving
            ' eb:CountryCode='AT' on the Country element.
            writeEbInterface("Country", xmlWert(objKleinKopf.Land), "CountryCode='AT'")
            writeEnde("Address")
            writeEnde("Delivery")

            ' Kontaktdaten Biller (Firma)
            writeStart("Biller")
            ' Biller data comes from VorgabeStr.GetVorgabewert lookups by key rather than from the
            ' invoice header.
            writeEbInterface("VATIdentificationNumber", xmlWert(UtilString.NZ(VorgabeStr.GetVorgabewert("FirmaSteuerRegistrierNr"), "ATU00000000")))
            writeStart("Address")
            writeEbInterface("Salutation", UtilString.UmlauteErsetzenXML(VorgabeStr.GetVorgabewert("FirmenBez1")))
            writeEbInterface("Name", UtilString.UmlauteErsetzenXML(VorgabeStr.GetVorgabewert("FirmaName")))
            writeEbInterface("Street", UtilString.UmlauteErsetzenXML(VorgabeStr.GetVorgabewert("FirmaStraße")))
            writeEbInterface("Town", UtilString.UmlauteErsetzenXML(VorgabeStr.GetVorgabewert("FirmaOrt")))
            writeEbInterface("ZIP", xmlWert(VorgabeStr.GetVorgabewert("FirmaPLZ")))
            writeEbInterface("Country", xmlWert(VorgabeStr.GetVorgabewert("Österreich")), "CountryCode='AT'")
            writeEbInterface("Email", xmlWert(VorgabeStr.GetVorgabewert("FirmaEmail")))
            writeEbInterface("Contact", UtilString.UmlauteErsetzenXML(VorgabeStr.GetVorgabewert("FirmaName")))
            writeEnde("Address")
            writeEbInterface("InvoiceRecipientsBillerID", xmlWert(VorgabeStr.GetVorgabewert("eRechnung_LieferantenNummerBund")))
            writeEnde("Biller")

            ' Kontaktdaten InvoiceRecipient (Kunde)
            writeStart("InvoiceRecipient")
            writeEbInterface("VATIdentificationNumber", xmlWert(UtilString.NZ(objKleinKopf.AT_KD_SteuerregistrierNr, "ATU00000000")))
            writeStart("OrderReference")
            writeEbInterface("OrderID", xmlWert(objKleinKopf.AT_Auftragsreferenz)) 'Auftragsreferenz
            writeEbInterface("ReferenceDate", Format(objKleinKopf.Bestelldatum.Value, "yyyy-MM-dd")) 'Bestelldatum
            writeEbInterface("Description", xmlWert(objKleinKopf.Chef_Bemerkung))
            writeEnde("OrderReference")
            writeStart("Address")
            writeEbInterface("Salutation", UtilString.UmlauteErsetzenXML(objKleinKopf.Anrede))
            writeEbInterface("Name", UtilString.UmlauteErsetzenXML(objKleinKopf.SuchName))
            writeEbInterface("Street", UtilString.UmlauteErsetzenXML(objKleinKopf.Strasse))
            writeEbInterface("Town", UtilString.UmlauteErsetzenXML(objKleinKopf.Ort))
            writeEbInterface("ZIP", xmlWert(objKleinKopf.PLZ))
            writeEbInterface("Country", xmlWert(objKleinKopf.Land), "CountryCode='AT'")
            ' E-mail and contact come from the first entry of Adressen, so that list must hold at
            ' least one entry or the Catch below ends the export.
            writeEbInterface("Email", xmlWert(objKleinKopf.Adressen(0).eMail))
            writeEbInterface("Contact", UtilString.UmlauteErsetzenXML(objKleinKopf.Adressen(0).SuchName))
            writeEnde("Address")
            writeEnde("InvoiceRecipient")

            ' Details
            writeStart("Details") 'Details
            m_SW.Write("<eb:HeaderDescription></eb:HeaderDescription>")
            writeStart("ItemList") 'ItemList
            m_SW.Write("<eb:HeaderDescription></eb:HeaderDescription>")
            Dim i As Integer = 0

            For i = 0 To objKleinKopf.KleinteilElemente.Count - 1
                Dim objElemente As KleinteilElemente = objKleinKopf.KleinteilElemente(i)
                ' Line price is Vk1, less the overall discount when GesamtRabatt is set and Rabatt
                ' is positive; the discount is rounded to cents before subtracting. Vk1 20.00 with
                ' Rabatt 0.1 gives 20.00 - 2.00 = 18.00.
                Dim Netto As Double = objElemente.Vk1.Value
                'Rabatt einbauen
                If Rechnung(0).GesamtRabatt Then
                    If Rechnung(0).Rabatt.Value > 0 Then
                        Netto = Netto - Math.Round(Netto * Rechnung(0).Rabatt.Value, 2)
                    End If
                End If

                Dim NettoRabatt As Double = Netto
                ' Divides by one plus the line's VAT rate and rounds to cents: 18.00 with MwstSatz
                ' 0.1 gives 18.00 / 1.1 = 16.3636, written as 16.36 in UnitPrice.
                Dim Brutto As Double = Math.Round(CDbl(NettoRabatt / (1.0 + objElemente.MwstSatz)), 2)

                writeStart("ListLineItem")

                If objElemente.MatchCode IsNot Nothing AndAlso objElemente.MatchCode <> "" Then
                    writeEbInterface("Description", UtilString.UmlauteErsetzenXML(objElemente.MatchCode))
                Else
                    writeEbInterface("Description", UtilString.UmlauteErsetzenXML(objElemente.ISBN))
                End If

                writeEbInterface("Quantity", objElemente.Stueck.ToString, "Unit='STK'")
                ' ToString follows the current culture, which can use a comma as decimal
                ' separator; the replace forces the dot the XML needs.
                writeEbInterface("UnitPrice", Brutto.ToString.Replace(",", "."))
                ' Multiplying by 100 turns a fractional rate such as 0.1 into 10.
                writeEbInterface("VATRate", (objElemente.MwstSatz * 100).ToString.Replace(",", "."))
                writeStart("InvoiceRecipientsOrderReference")
                writeEbInterface("OrderID", "") 'msNumber 
                writeEbInterface("OrderPositionNumber", objElemente.LaufendeNummer.ToString) 'msPosNr 
                writeEnde("InvoiceRecipientsOrderReference")
                ' Quantity times the already rounded unit price, so 3 pieces at 16.36 give 49.08.
                writeEbInterface("LineItemAmount", (objElemente.Stueck.Value * Brutto).ToString.Replace(",", "."))
                writeEnde("ListLineItem")
                objElemente = Nothing
            Next

            m_SW.Write("<eb:FooterDescription></eb:FooterDescription>")
            writeEnde("ItemList")
            m_SW.Write("<eb:FooterDescription></eb:FooterDescription>")
            writeEnde("Details") 'Details


            '' Tax
            writeStart("Tax")
            writeStart("VAT")
            ' A VATItem is written only for a rate whose invoice amount is positive, so an invoice
            ' with one rate gets one item and one with neither gets an empty VAT element.
            If objKleinKopf.RechnungBetragMwst_16 > 0 Then
                writeStart("VATItem")
                ' The taxed amount is the stored full-rate amount divided by one plus MWSTVoll,
                ' rounded to cents: 120.00 with 0.2 gives 100.00. The VAT amount is taken as
                ' stored in RechnungMwst_16.
                writeEbInterface("TaxedAmount", Math.Round(CDbl(objKleinKopf.RechnungBetragMwst_16 / (1.0 + objKleinKopf.MWSTVoll)), 2).ToString.Replace(",", "."))
                writeEbInterface("VATRate", (objKleinKopf.MWSTVoll * 100).ToString.Replace(",", "."))
                writeEbInterface("Amount", objKleinKopf.RechnungMwst_16.ToString.Replace(",", "."))
                writeEnde("VATItem")
            End If
            If objKleinKopf.RechnungBetragMwst_7 > 0 Then
                writeStart("VATItem")
                ' Same calculation for the reduced rate MWSTHalb: 110.00 with 0.1 gives 100.00.
                writeEbInterface("TaxedAmount", Math.Round(CDbl(objKleinKopf.RechnungBetragMwst_7 / (1.0 + objKleinKopf.MWSTHalb)), 2).ToString.Replace(",", "."))
                writeEbInterface("VATRate", (objKleinKopf.MWSTHalb * 100).ToString.Replace(",", "."))
                writeEbInterface("Amount", objKleinKopf.RechnungMwst_7.ToString.Replace(",", "."))
                writeEnde("VATItem")
            End If
            writeEnde("VAT")
            writeEnde("Tax")
            ' Both totals take the stored RechnungsBetrag unchanged rather than summing the lines
            ' above.
            writeEbInterface("TotalGrossAmount", objKleinKopf.RechnungsBetrag.ToString.Replace(",", "."))
            writeEbInterface("PayableAmount", objKleinKopf.RechnungsBetrag.ToString.Replace(",", "."))

            writeStart("PaymentMethod") 'PaymentMethod
            writeEbInterface("Comment", UtilString.UmlauteErsetzenXML(objKleinKopf.ZahlBedingung))
            writeStart("UniversalBankTransaction") 'UniversalBankTransaction
            writeStart("BeneficiaryAccount") 'BeneficiaryAccount
            writeEbInterface("BIC", xmlWert(VorgabeStr.GetVorgabewert("FirmenKontoBIC"))) : writeEbInterface("IBAN", xmlWert(VorgabeStr.GetVorgabewert("FirmenKontoIBAN")))
            writeEbInterface("BankAccountOwner", UtilString.UmlauteErsetzenXML(VorgabeStr.GetVorgabewert("FirmenKontoInhaber")))
            writeEnde("BeneficiaryAccount") 'BeneficiaryAccount
            writeEnde("UniversalBankTransaction") 'UniversalBankTransaction
            writeEnde("PaymentMethod") 'PaymentMethod
            writeStart("PaymentConditions") 'PaymentConditions
            ' Due date is the invoice date plus ZahlungZiel days, so ZahlungZiel 30 gives thirty
            ' days after the invoice date.
            writeEbInterface("DueDate", Format(objKleinKopf.RechungsDatum.Value.AddDays(objKleinKopf.ZahlungZiel.Value), "yyyy-MM-dd"))
            ' The discount block appears only when Skonto is positive; its date adds SkontoZiel
            ' days and its percentage is Skonto times 100, so 0.02 gives 2.
            If objKleinKopf.Skonto.Value > 0 Then
                writeStart("Discount") 'Discount
                writeEbInterface("PaymentDate", Format(objKleinKopf.RechungsDatum.Value.AddDays(objKleinKopf.SkontoZiel.Value), "yyyy-MM-dd"))
                writeEbInterface("Percentage", Math.Round(objKleinKopf.Skonto.Value * 100.0, 2).ToString.Replace(",", "."))
                writeEnde("Discount") 'Discount
            End If
            writeEbInterface("Comment", "")
            writeEnde("PaymentConditions") 'PaymentConditions
            writeEbInterface("Comment", "")
            writeEnde("Invoice")

            objKleinKopf = Nothing

            ' Closing the writer flushes the buffered text and releases the file before the dialog
            ' receives the name.
            m_SW.Close()

            Return Dateiname
        Catch ex As Exception
            Try
                ' The inner Try swallows a second failure, for example when the error happened
                ' before m_SW was created.
                m_SW.Close()
            Catch ex1 As Exception
            End Try
            MsgBox("Fehler beim Erzeugen der AusgabeDatei." & vbNewLine & vbNewLine & ex.Message)
            Return ""
        End Try
    End Function

    Private Sub writeEbInterface(FeldName As String, Value As String, Optional FeldZusatz As String = "")
        ' FeldZusatz CountryCode='AT' becomes the attribute text eb:CountryCode='AT' after the
        ' element name.
        If Not FeldZusatz = "" Then
            FeldZusatz = " eb:" & FeldZusatz
        End If
        ' Value is written as given, because callers escape it first with xmlWert or
        ' UmlauteErsetzenXML; Nothing or empty gives an empty element pair rather than leaving the
        ' element out.
        If Value IsNot Nothing AndAlso Not Value = "" Then
            m_SW.Write("<eb:" & FeldName & FeldZusatz & ">" & Value & "</eb:" & FeldName & ">")
        Else
            m_SW.Write("<eb:" & FeldName & FeldZusatz & "></eb:" & FeldName & ">")
        End If

    End Sub

    Private Sub writeStart(Feldname As String)
        m_SW.Write("<eb:" & Feldname & ">")

        m_anzahlTabs += 1
    End Sub
    Private Sub writeEnde(Feldname As String)
        m_anzahlTabs -= 1
        m_SW.Write("</eb:" & Feldname & ">")
    End Sub

    Private Function xmlWert(Value As String) As String
        ' SecurityElement.Escape replaces the XML special characters with entities, so ampersands
        ' and angle brackets in database text cannot break the markup.
        Return System.Security.SecurityElement.Escape(Value)
    End Function

    Private Function getTabs() As String
        Dim ret As String = ""
        For i As Integer = 0 To m_anzahlTabs
            ret = ret & vbTab
        Next
        Return ret
    End Function

End Class
