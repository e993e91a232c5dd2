Option Compare Text

Imports quatero.Druckengine.Interfaces
Imports Quatero.ProjektRegieauftrag.Basis
Imports System.Text
Imports Quatero.Basis
Imports Quatero.Basis.DataSets
Imports Quatero.Regieauftrag.Datenzugriff.tblTmpRegieDrucktabelleTableAdapters
Imports System.Xml
Imports Quatero.Basis.Datentypen

Partial Public Class clsRegieauftrag
    Implements ComponentModel.INotifyPropertyChanged
    Implements IProjektRegieVorgang
    Implements ICheckAufFremdUpdate
    Implements IZUGFeRDErzeugung
    Implements Basis.Interfaces.IZUGFeRD_DateianhangVerarbeitung

    ''' <summary>
    ''' XML-Datei nach dem in www.ZUGFeRD.de beschriebenen Format für Rechnungserzeugung erstellen
    ''' </summary>
    ''' <param name="Druckdatum">Druckdatum der Rechnung (Meist Rechnungsdatum)</param>
    ''' <param name="Brutto">Bruttobetrag: Großerechnung=0, Kleinerechnung=Betrag der Rechnung)</param>
    ''' <param name="Netto">Nettobetrag: Großerechnung=0, Kleinerechnung=Betrag der Rechnung)</param>
    ''' <param name="MWSTSatz">Mehrwertsteuersatz: Großerechnung=0, Kleinerechnung=MW-STSatz der Rechnung)</param>
    ''' <param name="VorgabeXMLDateiname">Name der ZUGFeRD-XML-Datei</param>
    ''' <param name="VorlageNr">Vorlagennummer für die ZUGFeRD-XML-Datei</param>
    Public Function CreateZUGFeRD2_1_XMLDatei(AuftragStatus As Integer, SonstKey As String, Druckdatum As Date, _Druckwährung As String,
                       Brutto As Double, Netto As Double, MWSTSatz As Double,
                       VorgabeXMLDateiname As String, FormNummer As Integer, VorlageNr As Integer, SkontoBeträge As List(Of clsSkontoTeilbetrag),
                       _XRechnungErstellen As Boolean, PDFDateiname As String, UseTMPDrucktabelle As Boolean) As String
        ' The whole tree is built in memory and written to disk only in the Try block at the end,
        ' so the file is untouched until every node exists.
        Dim XmlDoc As New System.Xml.XmlDocument()
        Dim RsmCrossIndustryInvoice As XmlNode, SupplyChainTradeTransaction As XmlNode
        ' Sign multiplier for the header tax amounts, billed quantities and line totals. It
        ' becomes -1 only for AuftragStatus 4, so a net of 100 gives a tax BasisAmount of -100.
        ' The header summation amounts further down do not use it.
        Dim FaktorAuftragStatus As Double = 1
        Dim ElteilKleinteil As clsKleinteilElementeEntity = Nothing
        Dim _elProjekt As clsKleinteilElementeEntity
        Dim Währung As String
        ' These namespace URIs are passed to every CreateElement call for rsm: and ram: elements,
        ' so each prefixed element lands in the namespace that the root declares for that prefix.
        Const RsmNameSpace As String = "urn:un:unece:uncefact:data:standard:CrossIndustryInvoice:100"
        Const RamNameSpace As String = "urn:un:unece:uncefact:data:standard:ReusableAggregateBusinessInformationEntity:100"
        Const UdtNameSpace As String = "urn:un:unece:uncefact:data:standard:UnqualifiedDataType:100"
        Dim _VertretenDurch As String
        ' Positions for the requested status and SonstKey; this collection alone drives the
        ' line-item loop further down.
        Dim _Kleinteile As clsKleinteilElementeCollection = Me.PositionenZuStatus(AuftragStatus, SonstKey)
        Dim ISOMengenEinheit As New clsISOMengeneinheiten
        ' Stays Nothing unless UseTMPDrucktabelle is set; it is loaded once, just before the
        ' position loop.
        Dim TmpRegieDrucktabelleDaten As tblTmpRegieDrucktabelle.TmpRegieDrucktabelleDataTable = Nothing
        ' Set before any price of the collection is read in the loop, so DruckEP, DruckGP and
        ' PaketEP are all taken with this setting switched on.
        _Kleinteile.KalkulationInDruckwaehrung = True
        ' AuftragStatus 4 also selects TypeCode 381 further down, so the sign flip and that code
        ' always go together.
        If AuftragStatus = 4 Then FaktorAuftragStatus = -1
        _VertretenDurch = Adresse4.VertretenDurch
        If Adresse4.ZuHaenden <> "" Then
            If _VertretenDurch <> "" Then
                _VertretenDurch = _VertretenDurch & vbCrLf & Adresse4.ZuHaenden
            Else
                _VertretenDurch = Adresse4.ZuHaenden
            End If
        End If
        ' Root element created in the rsm namespace; the xmlns attributes below repeat the prefix
        ' declarations on it so they appear once at the top of the saved file.
        RsmCrossIndustryInvoice = XmlDoc.CreateElement("rsm:CrossIndustryInvoice", RsmNameSpace)
        ' The root must already be a child of the document before the XML declaration can be
        ' inserted in front of it.
        XmlDoc.AppendChild(RsmCrossIndustryInvoice)
        'XML-Kopfdaten anlegen
        XmlDoc.InsertBefore(XmlDoc.CreateXmlDeclaration("1.0", "UTF-8", Nothing), RsmCrossIndustryInvoice)
        ' Prefix declarations are set as plain attributes on the root, so all descendants created
        ' with these prefixes resolve against them when the document is saved.
        clsXMLObjectPropertyConnector.SetAttribute(RsmCrossIndustryInvoice, "xmlns:a", "urn:un:unece:uncefact:data:standard:QualifiedDataType:100")
        clsXMLObjectPropertyConnector.SetAttribute(RsmCrossIndustryInvoice, "xmlns:rsm", RsmNameSpace)
        clsXMLObjectPropertyConnector.SetAttribute(RsmCrossIndustryInvoice, "xmlns:qdt", "urn:un:unece:uncefact:data:standard:QualifiedDataType:10")
        clsXMLObjectPropertyConnector.SetAttribute(RsmCrossIndustryInvoice, "xmlns:ram", RamNameSpace)
        clsXMLObjectPropertyConnector.SetAttribute(RsmCrossIndustryInvoice, "xmlns:xs", "http://www.w3.org/2001/XMLSchema")
        clsXMLObjectPropertyConnector.SetAttribute(RsmCrossIndustryInvoice, "xmlns:udt", UdtNameSpace)

        '----------------------------------------------------------------------------------------------------
        ' Kopfinformationen zum Dokument ZUGFeRD Teil 1.1
        Dim ExchangedDocumentContext, GuidelineSpecifiedDocumentContextParameter As XmlNode
        ' ExchangedDocumentContext is the first child of the root, so it precedes
        ' ExchangedDocument and SupplyChainTradeTransaction in the output.
        ExchangedDocumentContext = RsmCrossIndustryInvoice.AppendChild(XmlDoc.CreateElement("rsm:ExchangedDocumentContext", RsmNameSpace))
        ' This check reads the object's own AuftragStatus property, not the parameter of the same
        ' name. For any status other than the four listed, a TestIndicator with the value true is
        ' written.
        If Me.AuftragStatus <> Basis.evrovanProjektauftrag.TypAuftragStatus.RegieAngebot And Me.AuftragStatus <> Basis.evrovanProjektauftrag.TypAuftragStatus.AuftragAnzahlung And
            Me.AuftragStatus <> Basis.evrovanProjektauftrag.TypAuftragStatus.RegieLieferschein And Me.AuftragStatus <> Basis.evrovanProjektauftrag.TypAuftragStatus.Werbemittel Then
            'Kennzeichnung für den Ersteller der Rechnung, dass es sich um Testdaten handelt (optional) Teil 2.1 
            ExchangedDocumentContext.AppendChild(XmlDoc.CreateElement("ram:TestIndicator")) _
                            .AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "udt:Indicator", "true"))
        End If
        ' Within the context block, only the guideline ID differs between XRechnung output and the
        ' extended profile.
        GuidelineSpecifiedDocumentContextParameter = ExchangedDocumentContext.AppendChild(XmlDoc.CreateElement("ram:GuidelineSpecifiedDocumentContextParameter", RamNameSpace))
        If _XRechnungErstellen Then
            GuidelineSpecifiedDocumentContextParameter.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:ID", "urn:cen.eu:en16931:2017#compliant#urn:xoev-de:kosit:standard:xrechnung_1.2"))
        Else
            GuidelineSpecifiedDocumentContextParameter.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:ID", "urn:cen.eu:en16931:2017#conformant#urn:factur-x.eu:1p0:extended"))
        End If
        ' Only the local reference is cleared; the node stays attached to the document, and the
        ' same holds for every "= Nothing" on an XmlNode below.
        GuidelineSpecifiedDocumentContextParameter = Nothing
        ExchangedDocumentContext = Nothing

        Dim ExchangedDocument As XmlNode
        'Allgemeine Dokumentendaten Teil 1.2
        ExchangedDocument = RsmCrossIndustryInvoice.AppendChild(XmlDoc.CreateElement("rsm:ExchangedDocument", RsmNameSpace))
        ' The document ID is SonstKey when one is given and the order number otherwise.
        If SonstKey = "" Then
            ExchangedDocument.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:ID", AuftragNr))
        Else
            ExchangedDocument.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:ID", SonstKey))
        End If
        'Metadaten soll nicht in die Rechnungs-Pdf
        If Not _XRechnungErstellen Then
            ' The status text is left out of XRechnung output and written only for the ZUGFeRD
            ' variant.
            ExchangedDocument.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:Name", evrovanProjektauftrag.GetAuftragStatusText(AuftragStatus)))
        End If
        ' TypeCode 381 is written only for AuftragStatus 4, the same status that sets the factor
        ' to -1; every other status gets 380.
        If AuftragStatus = 4 Then
            ExchangedDocument.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:TypeCode", "381"))
        Else
            ExchangedDocument.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:TypeCode", "380"))
        End If
        ' Every date in this document is written as a yyyyMMdd string with the attribute format
        ' set to 102, from Druckdatum here and from the service dates and due dates below.
        Dim IssueDateTime As XmlNode = ExchangedDocument.AppendChild(XmlDoc.CreateElement("ram:IssueDateTime", RamNameSpace))
        IssueDateTime.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(
                    clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "udt:DateTimeString", Format(Druckdatum, "yyyyMMdd")), "format", "102"))
        IssueDateTime = Nothing
        ExchangedDocument = Nothing

        '------------------------------------------------------------------------------------------------
        'Primärdokument (Rechnung, Gutschrift, Anzahlung, Zahlungsaufforderung, Abschlagsrechnung, Schlussrechnung) Teil 1.3
        SupplyChainTradeTransaction = XmlDoc.CreateElement("rsm:SupplyChainTradeTransaction", RsmNameSpace)
        ' A reference to this element is kept because the line items are inserted into it after
        ' all header blocks exist, ahead of its first child.
        RsmCrossIndustryInvoice.AppendChild(SupplyChainTradeTransaction)
        '------------------------------------------------------------------------------------------------
        Dim ApplicableHeaderTradeAgreement As XmlNode = SupplyChainTradeTransaction.AppendChild(XmlDoc.CreateElement("ram:ApplicableHeaderTradeAgreement", RamNameSpace))
        ' For XRechnung the BuyerReference always comes from LeitwegID and is written even when
        ' that value is empty. Otherwise it is written only when ReferenznummerKunde is not empty.
        If _XRechnungErstellen Then
            ApplicableHeaderTradeAgreement.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:BuyerReference", LeitwegID))
        Else
            If Me.ReferenznummerKunde <> "" Then
                ApplicableHeaderTradeAgreement.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:BuyerReference", Me.ReferenznummerKunde))
            End If
        End If
        ApplicableHeaderTradeAgreement = Nothing
        'Teil 1.3 Lieferung
        SupplyChainTradeTransaction.AppendChild(XmlDoc.CreateElement("ram:ApplicableHeaderTradeDelivery", RamNameSpace))
        ' AddToZUGFeRD2_1_Document receives the document after the delivery element is appended
        ' and before the settlement element exists. When Leistungsdatum is Nothing it gets the
        ' same 1900 limit that the billing period checks below treat as "no date".
        If Leistungsdatum IsNot Nothing Then
            AddToZUGFeRD2_1_Document(XmlDoc, SkontoBeträge, Leistungsdatum, _XRechnungErstellen, PDFDateiname)
        Else
            AddToZUGFeRD2_1_Document(XmlDoc, SkontoBeträge, #1/1/1900#, _XRechnungErstellen, PDFDateiname)
        End If

        ' All settlement children (currency, payment means, tax, period, terms, totals) are
        ' appended in this order, and this order is the order of the output.
        Dim _ApplicableHeaderTradeSettlement As XmlNode = SupplyChainTradeTransaction.AppendChild(XmlDoc.CreateElement("ram:ApplicableHeaderTradeSettlement", RamNameSpace))
        'Teil 1.3 Währung

        Währung = _Druckwährung
        ' Only the symbols € and $ are mapped, to EUR and USD. Any other text, for example a code
        ' that is already valid, is written unchanged as InvoiceCurrencyCode and later as every
        ' currencyID attribute.
        Select Case Währung
            Case "€"
                Währung = "EUR"
            Case "$"
                Währung = "USD"
            Case Else
                Währung = _Druckwährung
        End Select
        _ApplicableHeaderTradeSettlement.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:InvoiceCurrencyCode", Währung))
        'SpecifiedTradeSettlementPaymentMeans
        'Mandanten-Bankdaten
        If Me.IDBankverbindung > 0 Then
            ' Payment means are written only when IDBankverbindung is positive and the lookup
            ' returns exactly one row. Zero rows or several rows leave out the whole element, with
            ' no message.
            Dim adpBankverbindung As New tblAuftrag_Kreditoren_KtoStammdatenTableAdapters.Auftrag_Kreditoren_KtoStammdatenTableAdapter
            Dim WerteBankverbindung As tblAuftrag_Kreditoren_KtoStammdaten.Auftrag_Kreditoren_KtoStammdatenDataTable
            Dim ItemBankverbindung As tblAuftrag_Kreditoren_KtoStammdaten.Auftrag_Kreditoren_KtoStammdatenRow
            WerteBankverbindung = adpBankverbindung.GetDataByID(Me.IDBankverbindung)
            adpBankverbindung = Nothing
            If WerteBankverbindung.Rows.Count = 1 Then
                ItemBankverbindung = WerteBankverbindung.Rows(0)
                Dim SpecifiedTradeSettlementPaymentMeans, _PayeePartyCreditorFinancialAccount As XmlNode
                SpecifiedTradeSettlementPaymentMeans = _ApplicableHeaderTradeSettlement.AppendChild(XmlDoc.CreateElement("ram:SpecifiedTradeSettlementPaymentMeans", RamNameSpace))
                ' The payment type code is fixed at 30. The account and institution children below
                ' are filled from the IBAN, Kontoname and BIC of that single row.
                SpecifiedTradeSettlementPaymentMeans.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:TypeCode", "30"))
                SpecifiedTradeSettlementPaymentMeans.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:Information", "Zahlung per Überweisung"))
                _PayeePartyCreditorFinancialAccount = SpecifiedTradeSettlementPaymentMeans.AppendChild(XmlDoc.CreateElement("ram:PayeePartyCreditorFinancialAccount", RamNameSpace))
                _PayeePartyCreditorFinancialAccount.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:IBANID", ItemBankverbindung.IBAN))
                _PayeePartyCreditorFinancialAccount.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:AccountName", ItemBankverbindung.Kontoname))
                _PayeePartyCreditorFinancialAccount = Nothing
                Dim _PayeeSpecifiedCreditorFinancialInstitution As XmlNode
                _PayeeSpecifiedCreditorFinancialInstitution = SpecifiedTradeSettlementPaymentMeans.AppendChild(XmlDoc.CreateElement("ram:PayeeSpecifiedCreditorFinancialInstitution", RamNameSpace))
                _PayeeSpecifiedCreditorFinancialInstitution.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:BICID", ItemBankverbindung.BIC))
                _PayeeSpecifiedCreditorFinancialInstitution = Nothing
                SpecifiedTradeSettlementPaymentMeans = Nothing
            End If

        End If

        ' Teil 1.3 Steuer
        Dim AppliedTradeTax As XmlNode = _ApplicableHeaderTradeSettlement.AppendChild(XmlDoc.CreateElement("ram:ApplicableTradeTax", RamNameSpace))

        ' The header tax amount is Brutto minus Netto, with only Netto passed through
        ' SetNachkomma, and the result is then signed. Brutto 119 and Netto 100 give 19, or -19
        ' for AuftragStatus 4. TaxTotalAmount further down instead applies SetNachkomma to the
        ' whole difference and is never signed.
        AppliedTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:CalculatedAmount", FormatBetrag(FaktorAuftragStatus * (Brutto - UtilDouble.SetNachkomma(Netto, 2)), 2)))
        AppliedTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:TypeCode", "VAT"))
        ' Tax basis is the signed net, so for AuftragStatus 4 both CalculatedAmount and
        ' BasisAmount are negative while the summation totals stay positive.
        AppliedTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:BasisAmount", FormatBetrag(UtilDouble.SetNachkomma(FaktorAuftragStatus * Netto, 2), 2)))
        ' The category defaults to S. RechnungParagraph13 takes precedence, and
        ' RechnungOhneMehrwertsteuer gives K only when RechnungParagraph13 is false. The line
        ' items below only ever write AE or S.
        Dim strCodeMehrwertsteuer As String = "S"
        If RechnungParagraph13() Then
            strCodeMehrwertsteuer = "AE"
        ElseIf Me.RechnungOhneMehrwertsteuer Then
            strCodeMehrwertsteuer = "K"
        End If
        AppliedTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:CategoryCode", strCodeMehrwertsteuer))
        ' When MWST is 4 the header rate comes from the object's UST property, and the MWSTSatz
        ' parameter is ignored.
        If Me.MWST = 4 Then
            AppliedTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:RateApplicablePercent", FormatBetrag(Me.UST, 2)))
        Else
            AppliedTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:RateApplicablePercent", FormatBetrag(MWSTSatz, 2)))
        End If
        AppliedTradeTax = Nothing

        'Teil 1.3 ApplicableHeaderTradeSettlement
        If LeistungszeitraumDefiniert Then
            ' The whole billing period element is written only when LeistungszeitraumDefiniert is
            ' true.
            Dim BillingSpecifiedPeriod, StartDateTime, EndDateTime As XmlNode
            BillingSpecifiedPeriod = _ApplicableHeaderTradeSettlement.AppendChild(XmlDoc.CreateElement("ram:BillingSpecifiedPeriod", RamNameSpace))
            ' The period description goes only into non-XRechnung output, and only when it is not
            ' empty.
            If Not _XRechnungErstellen Then
                If Me.Beschreibung_Leistungszeitraum <> "" Then
                    'Metadaten soll nicht in die Rechnungs-Pdf
                    BillingSpecifiedPeriod.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:Description", Me.Beschreibung_Leistungszeitraum))
                End If
            End If
            ' Start and end dates are each written only when later than the 1900 limit. An unset
            ' date drops just its own element, so the period element can end up with only a
            ' description or even empty.
            If Me.Leistungsdatum > #1/1/1900# Then
                StartDateTime = BillingSpecifiedPeriod.AppendChild(XmlDoc.CreateElement("ram:StartDateTime", RamNameSpace))
                StartDateTime.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(
                      clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "udt:DateTimeString", Format(Me.Leistungsdatum, "yyyyMMdd")), "format", "102"))
                StartDateTime = Nothing
            End If
            If Me.BisLeistungsdatum > #1/1/1900# Then
                EndDateTime = BillingSpecifiedPeriod.AppendChild(XmlDoc.CreateElement("ram:EndDateTime", RamNameSpace))
                EndDateTime.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(
                     clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "udt:DateTimeString", Format(Me.BisLeistungsdatum, "yyyyMMdd")), "format", "102"))
                EndDateTime = Nothing
            End If
            BillingSpecifiedPeriod = Nothing
        End If

        ' The payment terms element is always created. It gets either one description and due date
        ' per Skonto entry or, without Skonto entries, a single due date.
        Dim _SpecifiedTradePaymentTerms As XmlNode = _ApplicableHeaderTradeSettlement.AppendChild(XmlDoc.CreateElement("ram:SpecifiedTradePaymentTerms", RamNameSpace))
        If SkontoBeträge IsNot Nothing AndAlso SkontoBeträge.Count > 0 Then
            For Each Skontoteilbetrag As clsSkontoTeilbetrag In SkontoBeträge
                ' SkontoSatz values of 1 or more count as percentages and are written as they are,
                ' while smaller values count as fractions and are multiplied by 100, so 0.02 and 2
                ' both come out as 2 with two decimals. XRechnung gets the
                ' #SKONTO#TAGE=..#PROZENT=..# form, and the other variant a readable sentence.
                If Skontoteilbetrag.SkontoSatz >= 1 Then
                    If _XRechnungErstellen Then
                        _SpecifiedTradePaymentTerms.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:Description", "#SKONTO#TAGE=" & Skontoteilbetrag.SkontoZiel & "#PROZENT=" & FormatBetrag(Skontoteilbetrag.SkontoSatz, 2) & "#"))
                    Else
                        _SpecifiedTradePaymentTerms.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:Description", "Skonto " & FormatBetrag(Skontoteilbetrag.SkontoSatz, 2) & " Prozent"))
                    End If
                Else
                    If _XRechnungErstellen Then
                        _SpecifiedTradePaymentTerms.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:Description", "#SKONTO#TAGE=" & Skontoteilbetrag.SkontoZiel & "#PROZENT=" & FormatBetrag(Skontoteilbetrag.SkontoSatz * 100, 2) & "#"))
                    Else
                        _SpecifiedTradePaymentTerms.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:Description", "Skonto " & FormatBetrag(Skontoteilbetrag.SkontoSatz * 100, 2) & " Prozent"))
                    End If
                End If
                ' Each Skonto entry gets its own DueDateDateTime, but the date is always
                ' CalcZahlungszielDatum of Druckdatum; the entry's SkontoZiel appears only in the
                ' XRechnung description text.
                Dim DueDateDateTime As XmlNode = _SpecifiedTradePaymentTerms.AppendChild(XmlDoc.CreateElement("ram:DueDateDateTime", RamNameSpace))
                DueDateDateTime.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(
                    clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "udt:DateTimeString", Format(CalcZahlungszielDatum(Druckdatum), "yyyyMMdd")), "format", "102"))
                DueDateDateTime = Nothing

                If Skontoteilbetrag.SkontoBasisbetrag > 0 And Not _XRechnungErstellen Then
                    'Metadaten soll nicht in die Rechnungs-Pdf
                End If

            Next Skontoteilbetrag
        Else

            ' Without Skonto entries the single due date comes from the same CalcZahlungszielDatum
            ' call.
            Dim DueDateDateTime As XmlNode = _SpecifiedTradePaymentTerms.AppendChild(XmlDoc.CreateElement("ram:DueDateDateTime", RamNameSpace))
            DueDateDateTime.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(
                clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "udt:DateTimeString", Format(CalcZahlungszielDatum(Druckdatum), "yyyyMMdd")), "format", "102"))
            DueDateDateTime = Nothing

        End If
        _SpecifiedTradePaymentTerms = Nothing

        'Teil 1.3 Summenbereich
        Dim SpecifiedTradeSettlementHeaderMonetarySummation As XmlNode = _ApplicableHeaderTradeSettlement.AppendChild(XmlDoc.CreateElement("ram:SpecifiedTradeSettlementHeaderMonetarySummation", RamNameSpace))
        ' LineTotalAmount, TaxBasisTotalAmount and GrandTotalAmount come straight from the Netto
        ' and Brutto parameters, never from the written line items. Unlike the tax block, they are
        ' not multiplied by the status factor.
        SpecifiedTradeSettlementHeaderMonetarySummation.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:LineTotalAmount", FormatBetrag(UtilDouble.SetNachkomma(Netto, 2), 2))) 'Summe der positionsbezogenen Nettobeträge
        ' For XRechnung the currencyID attribute is omitted on TaxBasisTotalAmount and
        ' GrandTotalAmount. TaxTotalAmount always carries it, and LineTotalAmount and
        ' DuePayableAmount never do.
        If _XRechnungErstellen Then
            SpecifiedTradeSettlementHeaderMonetarySummation.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:TaxBasisTotalAmount", FormatBetrag(UtilDouble.SetNachkomma(Netto, 2), 2))) 'Nettobetrag ohne Umsatzsteuer ohne Ausschluss von Skonto
        Else
            SpecifiedTradeSettlementHeaderMonetarySummation.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:TaxBasisTotalAmount", FormatBetrag(UtilDouble.SetNachkomma(Netto, 2), 2)), "currencyID", Währung)) 'Nettobetrag ohne Umsatzsteuer ohne Ausschluss von Skonto
        End If
        ' TaxTotalAmount passes Brutto minus Netto through SetNachkomma as a whole, so it can
        ' differ in the last digit from the CalculatedAmount in the tax block, which only treats
        ' Netto that way.
        SpecifiedTradeSettlementHeaderMonetarySummation.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:TaxTotalAmount", FormatBetrag(UtilDouble.SetNachkomma(Brutto - Netto, 2), 2)), "currencyID", Währung))
        If _XRechnungErstellen Then
            SpecifiedTradeSettlementHeaderMonetarySummation.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:GrandTotalAmount", FormatBetrag(UtilDouble.SetNachkomma(Brutto, 2), 2))) 'Bruttobetrag inklusive Umsatzsteuer mit Ausschluss von Skonto
        Else
            SpecifiedTradeSettlementHeaderMonetarySummation.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:GrandTotalAmount", FormatBetrag(UtilDouble.SetNachkomma(Brutto, 2), 2)), "currencyID", Währung))
        End If
        ' DuePayableAmount repeats GrandTotalAmount; nothing is subtracted for prepayments.
        SpecifiedTradeSettlementHeaderMonetarySummation.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:DuePayableAmount", FormatBetrag(UtilDouble.SetNachkomma(Brutto, 2), 2))) 'Fälliger Rechnungsbetrag ohne Abzug von Vorauszahlungen aus Teil II.1.6
        SpecifiedTradeSettlementHeaderMonetarySummation = Nothing

        _ApplicableHeaderTradeSettlement = Nothing
        '-----------------------------------------------------------------------------------------------------
        ' Zielknoten vom Einfügeknoten ermitteln (bequemer, da man beim Einfügen die NodeList nicht beachten muss und immer vor dem ersten Kind-Knoten einfügt)
        Dim TargetNodeElement As XmlNode, xmlAppliedTradeAllowanceCharge As XmlNode, InsertNode As XmlNode
        ' The first child of SupplyChainTradeTransaction is the header agreement element appended
        ' earlier. Every line item is inserted before that same fixed node, which keeps the items
        ' in loop order and places all of them ahead of the header agreement, delivery and
        ' settlement elements.
        TargetNodeElement = SupplyChainTradeTransaction
        InsertNode = TargetNodeElement.ChildNodes.Item(0)    'Erstes Kind des Knoten
        ' -------   Daten für IncludedSupplyChainTradeLineItem -----------------
        Dim KleinteilePaketErstelltWerden As Boolean = False
        ' When true, positions after a hierarchy level that is alternative, eventual or ignored
        ' are not written; the next hierarchy level recomputes the flag.
        Dim ElteilHierarchieNodeWrittenBody As Boolean = False
        Dim PaketOhneEinzelartikelGefunden As Boolean = False
        ' Maps a position's Einheit to the unit code used in BasisQuantity and BilledQuantity
        ' attributes.
        Dim CodelistenMasseinheit As New clsZUGFeRD_Codelisten.Codeliste_Masseinheit
        ' Holds the current package head so that package members can read its
        ' PaketOhneEinzelartikel setting; it is cleared at each package end.
        Dim PaketKleinteil As clsKleinteilElementeEntity = Nothing
        ' Quantity of the current package head, multiplied into the billed quantity of package
        ' members and reset to 1 at a package end. A head quantity of 2 and a member quantity of 3
        ' give 6.
        Dim PaketMenge As Double = 1
        ' 100 for Kleinpreise_Baugruppe rows and 1 otherwise. It scales only BilledQuantity,
        ' matching the BasisQuantity of 100 written on those rows' prices.
        Dim MengenFaktor As Double = 1
        ' The temporary print-table row matched to the current position; it stays Nothing
        ' throughout when no temporary table is used.
        Dim TmpAktKleinteil As tblTmpRegieDrucktabelle.TmpRegieDrucktabelleRow = Nothing
        If UseTMPDrucktabelle Then
            Using adpTmpDrucktabelle = New TmpRegieDrucktabelleTableAdapter
                ' The temporary table is read once for App.Globals.ProgID and AuftragNr, and the
                ' adapter is disposed by the Using block right after.
                TmpRegieDrucktabelleDaten = adpTmpDrucktabelle.GetDataByProgID_VorgangNr(App.Globals.ProgID, AuftragNr)
            End Using
        End If
        ' Positions are processed strictly in collection order, because package and hierarchy
        ' flags set by one position decide whether the following ones are written.
        For Each _elProjekt In _Kleinteile
            Dim LfdInTemptabelleVorhanden As Boolean
            If UseTMPDrucktabelle Then
                LfdInTemptabelleVorhanden = False
                ' Linear search for the first row whose LfdNr equals the position's
                ' LaufendeNummer. With duplicate LfdNr values, only the first row is used.
                For Each Zeile As tblTmpRegieDrucktabelle.TmpRegieDrucktabelleRow In TmpRegieDrucktabelleDaten.Rows
                    If Zeile.LfdNr = _elProjekt.LaufendeNummer Then
                        LfdInTemptabelleVorhanden = True
                        TmpAktKleinteil = Zeile
                        Exit For
                    End If
                Next
                ' Without a match the position is skipped entirely, including the package resets
                ' at the bottom of the loop. TmpAktKleinteil is cleared so that a previous row's
                ' prices are not reused for it.
                If Not LfdInTemptabelleVorhanden Then TmpAktKleinteil = Nothing
            Else
                ' Without the temporary table every position passes, and TmpAktKleinteil stays
                ' Nothing, so all price branches fall back to the position's own values.
                LfdInTemptabelleVorhanden = True
            End If

            If LfdInTemptabelleVorhanden Then
                ' A package head with zero quantity, or one that is alternative, eventual or
                ' ignored, sets KleinteilePaketErstelltWerden. That blocks output of the head
                ' itself and of every following position until a package end clears the flag.
                If _elProjekt.IsPaketAnfang Then
                    PaketKleinteil = _elProjekt
                    If Not (_elProjekt.AktAnzeigeMenge <> 0 AndAlso Not _elProjekt.Alternativ AndAlso Not _elProjekt.Eventual) OrElse _elProjekt.Ignorieren Then
                        KleinteilePaketErstelltWerden = True
                    ElseIf _elProjekt.OhneBerechnung Then
                        PaketOhneEinzelartikelGefunden = True
                    End If
                ElseIf _elProjekt.IsHierarchiestufe Then
                    ' The flag is recomputed at every hierarchy level. It is true when that level
                    ' is alternative, eventual or ignored, and so also suppresses the level's own
                    ' line.
                    ElteilHierarchieNodeWrittenBody = If(_elProjekt.Alternativ = True Or _elProjekt.Eventual = True Or _elProjekt.Ignorieren = True, True, False)
                    ElteilKleinteil = _elProjekt
                End If

                ' Output gate: no blocked package, no suppressing hierarchy level, and not a set
                ' footer row.
                If Not KleinteilePaketErstelltWerden And Not ElteilHierarchieNodeWrittenBody And
                 _elProjekt.Zeilentyp <> Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Setartikelfuss Then
                    ' A position is written when it has a nonzero quantity and a price and is not
                    ' alternative, eventual or ignored. Hierarchy levels pass this test regardless
                    ' and get a net price of 0 further down.
                    If (_elProjekt.AktAnzeigeMenge <> 0 AndAlso _elProjekt.IsPositionMitPreis() AndAlso Not _elProjekt.Alternativ AndAlso Not _elProjekt.Eventual AndAlso Not _elProjekt.Ignorieren) OrElse _elProjekt.IsHierarchiestufe Then
                        If _elProjekt.ZeilentypKalkulation = Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Kleinpreise_Baugruppe Then
                            MengenFaktor = 100 ' Bei Kleinpreisartikel ist die Menge um den Faktor 100 höher
                        Else
                            MengenFaktor = 1
                        End If

                        ' Package members are skipped when their head is flagged
                        ' PaketOhneEinzelartikel; this reads PaketKleinteil, which is set only
                        ' when a package head was seen earlier in the loop.
                        If _elProjekt.IsPaketPos AndAlso PaketKleinteil.PaketOhneEinzelartikel = True AndAlso Not _elProjekt.IsPaketAnfang Then
                            ' Paketartikel Positionen ohne Einzelartikel werden übersprungen
                        Else
                            Dim IncludedSupplyChainTradeLineItem As XmlNode
                            ' Inserted before the fixed InsertNode, so this item follows every
                            ' item inserted in earlier iterations.
                            IncludedSupplyChainTradeLineItem = TargetNodeElement.InsertBefore(XmlDoc.CreateElement("ram:IncludedSupplyChainTradeLineItem", RamNameSpace), InsertNode)
                            ' LineID is the position's OZ with trailing blanks removed.
                            Dim xmlAssociatedDocumentLineDocument As XmlNode = IncludedSupplyChainTradeLineItem.AppendChild(XmlDoc.CreateElement("ram:AssociatedDocumentLineDocument", RamNameSpace))
                            'Dokumenten-Positionsnummer
                            xmlAssociatedDocumentLineDocument.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:LineID", RTrim(_elProjekt.OZ)))
                            ' Ausgabe der Pos Kopfdaten beendet
                            xmlAssociatedDocumentLineDocument = Nothing

                            ' -------- Kopfdaten zu Vertragsbedingungen
                            Dim _SpecifiedTradeProduct As XmlNode = IncludedSupplyChainTradeLineItem.AppendChild(XmlDoc.CreateElement("ram:SpecifiedTradeProduct", RamNameSpace))
                            ' Global eindeutig definierte Produktkennung (optional unbounded) Teil 2.2
                            If _elProjekt.Heatinglabel.GTIN <> "" Then
                                ' A GlobalID with schemeID 0088 is written only when the
                                ' position's Heatinglabel has a GTIN.
                                clsXMLObjectPropertyConnector.SetAttribute(
                             _SpecifiedTradeProduct.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:GlobalID", _elProjekt.Heatinglabel.GTIN)), "schemeID", "0088")
                            End If
                            ' Artikelnummer des Verkäufers (optional unbounded) Teil 2.3
                            If _elProjekt.BestellNummer.Trim <> "" Then
                                ' BestellNummer is tested after Trim but written untrimmed.
                                _SpecifiedTradeProduct.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:SellerAssignedID", _elProjekt.BestellNummer))
                            End If
                            ' Bezeichnung des Geschäftsvorfalls (optional unbounded) Teil 2.4
                            _SpecifiedTradeProduct.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:Name", RTrim(_elProjekt.Kurz1 & " " & _elProjekt.Kurz2 & " " & _elProjekt.Kurz3)))
                            ' hier muss der komplette Langtext als 1 Feld
                            ' Teil 2.6
                            If (_elProjekt.LangtextWirdGedruckt = True AndAlso Not _elProjekt.LangtextIstLeer()) Then
                                ' The long text is converted from RTF to plain text and
                                ' right-trimmed. It is written only when marked for printing and
                                ' not empty, and it follows the Name element built from the three
                                ' short texts.
                                _SpecifiedTradeProduct.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:Description", RTrim(UtilString.RTF2ASCII(_elProjekt.Langtext))))
                            End If
                            _SpecifiedTradeProduct = Nothing

                            ' Kopfdaten Vertragsbedingungen für (Auftrag) dieser Position des Gesamt-Geschäftsvorfalls
                            Dim SpecifiedLineTradeAgreement As XmlNode = IncludedSupplyChainTradeLineItem.AppendChild(XmlDoc.CreateElement("ram:SpecifiedLineTradeAgreement", RamNameSpace))
                            ' Zuschläge
                            If _elProjekt.ProzentZuAbschlag <> 0 AndAlso Not _elProjekt.IsPaketEnde Then
                                ' The surcharge branch is taken for any nonzero ProzentZuAbschlag
                                ' except on package ends. It writes a gross price with an
                                ' allowance/charge, followed by a net price.
                                Dim GrossPriceProductTradePrice As XmlNode = SpecifiedLineTradeAgreement.AppendChild(XmlDoc.CreateElement("ram:GrossPriceProductTradePrice", RamNameSpace))
                                'Kopfdaten zum (Brutto-)Grundpreis der Ware
                                If _elProjekt.IsPaketAnfang Then
                                    ' PaketMenge is set here and again at the delivery step below,
                                    ' both times from the head's quantity.
                                    PaketMenge = _elProjekt.AktAnzeigeMenge
                                    GrossPriceProductTradePrice.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:ChargeAmount", FormatBetrag(_elProjekt.PaketEP, 4)))
                                Else
                                    GrossPriceProductTradePrice.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:ChargeAmount", FormatBetrag(_elProjekt.DruckEP, 4)))
                                End If
                                xmlAppliedTradeAllowanceCharge = GrossPriceProductTradePrice.AppendChild(XmlDoc.CreateElement("ram:AppliedTradeAllowanceCharge", RamNameSpace))
                                ' ChargeIndicator is true for a positive percentage and false for
                                ' a negative one; zero never reaches this branch.
                                xmlAppliedTradeAllowanceCharge.AppendChild(XmlDoc.CreateElement("ram:ChargeIndicator", RamNameSpace)).AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "udt:Indicator", CType(IIf(_elProjekt.ProzentZuAbschlag > 0, "true", "false"), String)))
                                Dim ProzentZuZuSchlag As Double
                                If _elProjekt.IsPaketAnfang Then
                                    ' For a package head the percentage is derived from its
                                    ' calculation details as SummeZuAbschlag over the base Gesamt
                                    ' minus SummeZuAbschlag. Gesamt 110 and SummeZuAbschlag 10
                                    ' give 10/100, written as 10 with BasisAmount 100 and
                                    ' ActualAmount 10. A zero base forces the factor 1, written as
                                    ' 100.
                                    If _elProjekt.KalkDetails.Gesamt - _elProjekt.KalkDetails.SummeZuAbschlag = 0 Then
                                        ProzentZuZuSchlag = 1
                                    Else
                                        ProzentZuZuSchlag = _elProjekt.KalkDetails.SummeZuAbschlag / (_elProjekt.KalkDetails.Gesamt - _elProjekt.KalkDetails.SummeZuAbschlag)
                                    End If
                                    xmlAppliedTradeAllowanceCharge.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:CalculationPercent", FormatBetrag(ProzentZuZuSchlag * 100, 4)))
                                    xmlAppliedTradeAllowanceCharge.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:BasisAmount", FormatBetrag(UtilDouble.SetNachkomma(_elProjekt.KalkDetails.Gesamt - _elProjekt.KalkDetails.SummeZuAbschlag, 4), 2)))
                                    xmlAppliedTradeAllowanceCharge.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:ActualAmount", FormatBetrag(UtilDouble.SetNachkomma(_elProjekt.KalkDetails.SummeZuAbschlag, 4), 2)))
                                Else
                                    ' Other positions write ProzentZuAbschlag directly as the
                                    ' percentage, with DruckEPOhneProzZuAbschlag as the basis and
                                    ' ProzentZuAbschlagAnteilEP as the amount.
                                    xmlAppliedTradeAllowanceCharge.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:CalculationPercent", FormatBetrag(_elProjekt.ProzentZuAbschlag, 4)))
                                    xmlAppliedTradeAllowanceCharge.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:BasisAmount", FormatBetrag(UtilDouble.SetNachkomma(_elProjekt.DruckEPOhneProzZuAbschlag(), 4), 2)))
                                    xmlAppliedTradeAllowanceCharge.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:ActualAmount", FormatBetrag(UtilDouble.SetNachkomma(_elProjekt.ProzentZuAbschlagAnteilEP, 4), 2)))
                                End If
                                GrossPriceProductTradePrice = Nothing
                                ' The net price follows the gross price inside the agreement; in
                                ' this branch BasisQuantity is written as "1" without decimals,
                                ' unlike "1.0000" in the branch below.
                                If _elProjekt.IsPaketAnfang Then
                                    Dim NetPriceProductTradePrice As XmlNode = SpecifiedLineTradeAgreement.AppendChild(XmlDoc.CreateElement("ram:NetPriceProductTradePrice", RamNameSpace))
                                    NetPriceProductTradePrice.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:ChargeAmount", FormatBetrag(_elProjekt.PaketEP, 4))) 'Einzelpreis
                                    NetPriceProductTradePrice.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:BasisQuantity", "1"), "unitCode", CodelistenMasseinheit.GetZUGFeRDMasseinheit(_elProjekt.Einheit)))
                                    NetPriceProductTradePrice = Nothing
                                Else
                                    Dim NetPriceProductTradePrice As XmlNode = SpecifiedLineTradeAgreement.AppendChild(XmlDoc.CreateElement("ram:NetPriceProductTradePrice", RamNameSpace))
                                    NetPriceProductTradePrice.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:ChargeAmount", FormatBetrag(_elProjekt.DruckEP, 4))) 'Einzelpreis
                                    NetPriceProductTradePrice.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:BasisQuantity", "1"), "unitCode", CodelistenMasseinheit.GetZUGFeRDMasseinheit(_elProjekt.Einheit)))
                                    NetPriceProductTradePrice = Nothing
                                End If
                            Else
                                ' No surcharge: priced positions get an optional gross price and a
                                ' net price, and hierarchy levels get a zero net price.
                                If _elProjekt.IsPositionMitPreis Then
                                    'Der Bruttoelementpreis ist netto preis zuzüglich Umsatzsteuer, d. h. preis inklusiv Umsatzsteuer

                                    If RechnungInclMehrwertsteuer = True Then
                                        ' Nur wenn sachlich angemessen, sollte die Preiseinheit verändert werden.
                                        ' Bei sachlich ungleichen Artikeln bitte jeweils eigene Positionen verwenden.
                                        xmlAppliedTradeAllowanceCharge = XmlDoc.CreateElement("ram:GrossPriceProductTradePrice", RamNameSpace)
                                        ' The gross price element is written only when
                                        ' RechnungInclMehrwertsteuer is true.
                                        ' xmlAppliedTradeAllowanceCharge is reused here simply to
                                        ' hold the price element being built.
                                        If _elProjekt.IsPaketAnfang Then
                                            xmlAppliedTradeAllowanceCharge.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:ChargeAmount", FormatBetrag(_elProjekt.PaketEP, 4))) 'Einzelpreis
                                        ElseIf _elProjekt.IsPaketEnde OrElse _elProjekt.IsPaketPos Then
                                            xmlAppliedTradeAllowanceCharge.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:ChargeAmount", FormatBetrag(0, 4))) 'Einzelpreis
                                        Else
                                            ' Package heads use PaketEP and package ends or
                                            ' members 0. Other rows take the matched temporary
                                            ' row's EP when there is one, and DruckEP otherwise.
                                            If TmpAktKleinteil IsNot Nothing Then
                                                xmlAppliedTradeAllowanceCharge.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:ChargeAmount", FormatBetrag(TmpAktKleinteil.EP, 4))) 'Einzelpreis
                                            Else
                                                xmlAppliedTradeAllowanceCharge.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:ChargeAmount", FormatBetrag(_elProjekt.DruckEP, 4))) 'Einzelpreis
                                            End If
                                        End If
                                        ' Kleinpreise rows quote their price per 100 with unit
                                        ' code P1. Other rows quote per 1 in the unit mapped from
                                        ' Einheit.
                                        If _elProjekt.ZeilentypKalkulation = Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Kleinpreise_Baugruppe Then
                                            xmlAppliedTradeAllowanceCharge.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:BasisQuantity", "100.0000"), "unitCode", "P1"))
                                        Else
                                            xmlAppliedTradeAllowanceCharge.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:BasisQuantity", "1.0000"), "unitCode", CodelistenMasseinheit.GetZUGFeRDMasseinheit(_elProjekt.Einheit)))
                                        End If
                                        ' The element is appended only after it is filled, so
                                        ' within the agreement the gross price always precedes the
                                        ' net price.
                                        SpecifiedLineTradeAgreement.AppendChild(xmlAppliedTradeAllowanceCharge)

                                    End If

                                    ' Der Netto-Grundpreis: Nur wenn sachlich angemessen, sollte die Preiseinheit verändert werden.
                                    ' Bei sachlich ungleichen Artikeln bitte jeweils eigene Positionen verwenden.
                                    xmlAppliedTradeAllowanceCharge = XmlDoc.CreateElement("ram:NetPriceProductTradePrice", RamNameSpace)
                                    ' For the net price, the temporary row's GP is used only for
                                    ' Kleinpreise rows with a matched row. Other rows use DruckEP
                                    ' even when a temporary row exists, unlike the gross price
                                    ' above, which takes the temporary EP for any matched row.
                                    If _elProjekt.IsPaketAnfang Then
                                        xmlAppliedTradeAllowanceCharge.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:ChargeAmount", FormatBetrag(_elProjekt.PaketEP, 4))) 'Einzelpreis
                                    ElseIf _elProjekt.IsPaketEnde OrElse _elProjekt.IsPaketPos Then
                                        xmlAppliedTradeAllowanceCharge.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:ChargeAmount", FormatBetrag(0, 4))) 'Einzelpreis
                                    Else
                                        'Bei Kleinpreisen den Preis aus der Drucktabelle verwenden
                                        If TmpAktKleinteil IsNot Nothing AndAlso _elProjekt.ZeilentypKalkulation = Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Kleinpreise_Baugruppe Then
                                            xmlAppliedTradeAllowanceCharge.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:ChargeAmount", FormatBetrag(TmpAktKleinteil.GP, 4))) 'Einzelpreis
                                        Else
                                            xmlAppliedTradeAllowanceCharge.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:ChargeAmount", FormatBetrag(_elProjekt.DruckEP, 4))) 'Einzelpreis
                                        End If
                                    End If
                                    ' The unit is P1 with 100 for Kleinpreise rows, HUR with 1 for
                                    ' Z_StundenLohn rows, and otherwise the code mapped from
                                    ' Einheit.
                                    If _elProjekt.ZeilentypKalkulation = Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Kleinpreise_Baugruppe Then
                                        xmlAppliedTradeAllowanceCharge.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:BasisQuantity", "100.0000"), "unitCode", "P1"))
                                    ElseIf _elProjekt.Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_StundenLohn Then
                                        xmlAppliedTradeAllowanceCharge.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:BasisQuantity", "1.0000"), "unitCode", "HUR"))
                                    Else
                                        xmlAppliedTradeAllowanceCharge.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:BasisQuantity", "1.0000"), "unitCode", CodelistenMasseinheit.GetZUGFeRDMasseinheit(_elProjekt.Einheit)))
                                    End If
                                    SpecifiedLineTradeAgreement.AppendChild(xmlAppliedTradeAllowanceCharge)
                                ElseIf _elProjekt.IsHierarchiestufe Then
                                    ' Hierarchy levels carry a net price of 0 in their own unit,
                                    ' so they appear as lines without value.
                                    xmlAppliedTradeAllowanceCharge = XmlDoc.CreateElement("ram:NetPriceProductTradePrice", RamNameSpace)
                                    xmlAppliedTradeAllowanceCharge.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:ChargeAmount", FormatBetrag(0, 4))) 'Einzelpreis
                                    xmlAppliedTradeAllowanceCharge.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:BasisQuantity", "1.0000"), "unitCode", CodelistenMasseinheit.GetZUGFeRDMasseinheit(_elProjekt.Einheit)))
                                    SpecifiedLineTradeAgreement.AppendChild(xmlAppliedTradeAllowanceCharge)
                                End If
                            End If
                            SpecifiedLineTradeAgreement = Nothing

                            '_SpecifiedLineTradeDelivery 1.3 Lieferung
                            Dim _SpecifiedLineTradeDelivery As XmlNode
                            ' The billed quantity is the only child of the delivery element, and
                            ' its sign follows the status factor.
                            _SpecifiedLineTradeDelivery = IncludedSupplyChainTradeLineItem.AppendChild(XmlDoc.CreateElement("ram:SpecifiedLineTradeDelivery", RamNameSpace))
                            ' Anzahl (Auftrag)

                            If _elProjekt.IsPaketAnfang Then
                                ' Head quantity times the status factor and MengenFaktor: a
                                ' Kleinpreise quantity of 3 gives 300, or -300 for AuftragStatus
                                ' 4. "stk" is passed as the NZ default before the unit mapping.
                                clsXMLObjectPropertyConnector.SetAttribute(_SpecifiedLineTradeDelivery.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:BilledQuantity",
                                                                FormatBetrag(FaktorAuftragStatus * _elProjekt.AktAnzeigeMenge * MengenFaktor, 4))), "unitCode", CodelistenMasseinheit.GetZUGFeRDMasseinheit(UtilString.NZ(_elProjekt.Einheit, "stk")))
                                PaketMenge = _elProjekt.AktAnzeigeMenge
                            ElseIf (_elProjekt.IsPaketEnde OrElse _elProjekt.IsPaketPos) Then
                                ' Package members and ends multiply their own quantity by the
                                ' head's PaketMenge as well.
                                clsXMLObjectPropertyConnector.SetAttribute(_SpecifiedLineTradeDelivery.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:BilledQuantity",
                                                                FormatBetrag(FaktorAuftragStatus * _elProjekt.AktAnzeigeMenge * PaketMenge * MengenFaktor, 4))), "unitCode", CodelistenMasseinheit.GetZUGFeRDMasseinheit(UtilString.NZ(_elProjekt.Einheit, "stk")))
                            Else
                                clsXMLObjectPropertyConnector.SetAttribute(_SpecifiedLineTradeDelivery.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:BilledQuantity",
                                                                FormatBetrag(FaktorAuftragStatus * _elProjekt.AktAnzeigeMenge * MengenFaktor, 4))), "unitCode", CodelistenMasseinheit.GetZUGFeRDMasseinheit(UtilString.NZ(_elProjekt.Einheit, "stk")))
                            End If
                            '-------- Kopfdaten zur Fakturierung der Lieferposition
                            Dim SpecifiedLineTradeSettlement As XmlNode = IncludedSupplyChainTradeLineItem.AppendChild(XmlDoc.CreateElement("ram:SpecifiedLineTradeSettlement", RamNameSpace))

                            'Steuer Pflichtfeld
                            Dim _AppliedTradeTax As XmlNode = SpecifiedLineTradeSettlement.AppendChild(XmlDoc.CreateElement("ram:ApplicableTradeTax", RamNameSpace))
                            ' Line tax uses only AE or S. RechnungOhneMehrwertsteuer, which yields
                            ' K in the header, has no effect at line level.
                            _AppliedTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:TypeCode", "VAT"))
                            If RechnungParagraph13() Then
                                _AppliedTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:CategoryCode", "AE"))
                            Else
                                _AppliedTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:CategoryCode", "S"))
                            End If
                            ' The line rate comes from each position's MWSTSatzProzent,
                            ' independent of the header rate chosen from UST or MWSTSatz.
                            _AppliedTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:RateApplicablePercent", FormatBetrag(_elProjekt.MWSTSatzProzent, 2)))
                            _AppliedTradeTax = Nothing

                            '-------- Summenbereich für Grundpreise aller Positionen und Vorauszahlungen auf Positionsebene (Skonto/ Rabatt) (optional)
                            Dim _SpecifiedTradeSettlementLineMonetarySummation As XmlNode = SpecifiedLineTradeSettlement.AppendChild(XmlDoc.CreateElement("ram:SpecifiedTradeSettlementLineMonetarySummation", RamNameSpace))
                            ' The line total is head quantity times PaketEP for a package head, 0
                            ' for members and ends, and the signed DruckGP otherwise. Values from
                            ' the temporary table are never used here.
                            If _elProjekt.IsPaketAnfang Then
                                _SpecifiedTradeSettlementLineMonetarySummation.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:LineTotalAmount", FormatBetrag(FaktorAuftragStatus * _elProjekt.AktAnzeigeMenge * _elProjekt.PaketEP, 2)))
                            ElseIf (_elProjekt.IsPaketEnde OrElse _elProjekt.IsPaketPos) Then
                                _SpecifiedTradeSettlementLineMonetarySummation.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:LineTotalAmount", FormatBetrag(0, 2)))
                            Else
                                _SpecifiedTradeSettlementLineMonetarySummation.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(XmlDoc, "ram:LineTotalAmount", FormatBetrag(FaktorAuftragStatus * _elProjekt.DruckGP, 2)))
                            End If
                            _SpecifiedTradeSettlementLineMonetarySummation = Nothing

                            SpecifiedLineTradeSettlement = Nothing

                            ' Resetting PaketMenge at a package end keeps a later package's
                            ' quantity from multiplying positions outside it.
                            If _elProjekt.IsPaketEnde Then
                                PaketMenge = 1
                            End If
                            IncludedSupplyChainTradeLineItem = Nothing
                        End If
                    End If
                End If

                ' This reset runs for every matched position, written or not. Because a package
                ' head sets KleinteilePaketErstelltWerden after its own output, the following
                ' positions up to and including the package end fail the output gate, and the head
                ' line alone stands for the package.
                If _elProjekt.IsPaketEnde Then            'Paket ist zu Ende
                    PaketOhneEinzelartikelGefunden = False
                    KleinteilePaketErstelltWerden = False
                    PaketKleinteil = Nothing
                ElseIf _elProjekt.IsPaketAnfang Then
                    KleinteilePaketErstelltWerden = True
                End If

            End If
        Next _elProjekt

        Try
            ' UTF8Encoding(False) writes UTF-8 without a byte order mark, in the encoding named by
            ' the XML declaration.
            Using xmlTextWriter As XmlTextWriter = New XmlTextWriter(VorgabeXMLDateiname,
                                    New UTF8Encoding(False))
                XmlDoc.Save(xmlTextWriter)
            End Using
            XmlDoc = Nothing
        Catch ex As Exception
            ' A save error is only shown in a message box and is not rethrown.
            MsgBox("Fehler beim Speichern der ZUGFeRD Daten: " & ex.Message)
        End Try
        ' The same file name is returned whether or not the save succeeded.
        Return VorgabeXMLDateiname
    End Function

End Class
