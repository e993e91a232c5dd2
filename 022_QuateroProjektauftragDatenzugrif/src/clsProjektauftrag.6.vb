' Builds a ZUGFeRD 2.1 / XRechnung CrossIndustryInvoice XML document for a project order in a
' given status and hands it back through the ByRef objXMLOut parameter. Control runs straight down
' one function. It picks the VorABRech and NachABRech amount entries out of Teilbeträge, then
' writes the document context, the header with its notes and the buyer reference. It resolves the
' currency and service date, lets AddToZUGFeRD2_1_Document add its content, and ends with the
' settlement block: payment means, tax, billing period, allowance for earlier partial invoices,
' payment terms and totals. Elements are appended in schema order, so a new element must go in at
' its matching position, not at the end. Option Compare Text makes the = and <> string tests in
' this file, such as the Art checks and the tests against "", case-insensitive.
Option Compare Text

Imports System.Windows.Forms
Imports Quatero.Artikel.Suchen
Imports Quatero.Auftrag
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Interfaces
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.GOBD.Interfaces
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Adressen.allgemein
Imports System.Collections
Imports System.Collections.Generic
Imports Quatero.ProjektRegieauftrag.Datenzugriff

Imports System.Xml
Imports quatero.Druckengine.Interfaces
Imports Quatero.Regieauftrag.Datenzugriff


Imports System.Linq
Imports Quatero.Basis.DataSets.tblAngebot


Partial Public Class clsProjektauftrag
    Inherits Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling

#Region "ZUGFeRD 2.1 Rechnung (XRechnung)"

    ''' <summary>
    ''' Relies on Teilbeträge holding a NachABRech entry and, for the totals, a VorABRech entry,
    ''' because both are dereferenced without a Nothing check further down. SonstKey both overrides
    ''' the document ID and selects the partial-invoice or credit-note record read through
    ''' GetABRechnung and GetGutschrift. Any document the caller passed in objXMLOut is discarded
    ''' and replaced.
    ''' </summary>
    Public Function CreateZUGFeRD2_1_XMLDatei(ByVal AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, ByVal SonstKey As String, ByVal Druckdatum As DateTime, ByVal Druckwährung As String,
                                              ByVal Zahlzieldatum As DateTime, ByVal Teilbeträge As System.Collections.ObjectModel.Collection(Of clsBruttoNettoBetrag), ByVal VorgabeXMLDateiname As String, ByVal _XRechnungErstellen As Boolean,
                                              ByVal LeitwegID As String, ByVal SkontoBeträge As List(Of clsSkontoTeilbetrag), ByVal Vortext As String, ByVal Zahltext As String, ByVal Schlußtext As String,
                                              ByRef objXMLOut As XmlDocument, ByVal PDFDateiname As String) As String


        ' Die Reihenfolge der im Schema vorgegebenen Elemente muss den Anforderungen genügen. Insbesondere zahlungsbezogene Daten haben eine feste Reihenfolge.

        Dim XRechnung_OffenerBetrag As Double = 0.0 ' Betrag, der noch als eine volle Summe übrigbleibt
        Dim XRechnung_VorherigeAnzahlung As Double = 0.0 ' Betrag der vorherigen Anzahlungen
        ' The temporary file name is fixed before any XML is built and is the function's return
        ' value; the XML itself travels back only through objXMLOut.
        Dim strTempFilename As String = CreateZUGFeRD_TempDateiname()
        ' These URIs are passed to CreateElement so the rsm, ram and udt prefixes resolve. The
        ' same URIs are later declared as xmlns attributes on the root element.
        Dim nsCIT As String = "urn:un:unece:uncefact:data:standard:CrossIndustryInvoice:100"
        Dim nsRAI As String = "urn:un:unece:uncefact:data:standard:ReusableAggregateBusinessInformationEntity:100"
        Dim nsUDT As String = "urn:un:unece:uncefact:data:standard:UnqualifiedDataType:100"
        Dim strWKZ As String

        Dim CIT_Header As XmlNode, CIT_SupplyChainTradeTransaction As XmlNode
        Dim RD_Leistungsdatum As DateTime

        ' Both stay Nothing until the loop finds a matching entry; other Art values in Teilbeträge
        ' are ignored.
        Dim TeilBruttoNettoAnzahlung As clsBruttoNettoBetrag = Nothing
        Dim TeilBruttoNettoRest As clsBruttoNettoBetrag = Nothing

        ' Anzahlung und Restbetrag suchen
        For Each BruttoNettoPos As clsBruttoNettoBetrag In Teilbeträge
            ' If several entries share the same Art, the last one wins; thanks to Option Compare
            ' Text, "vorabrech" would also match.
            If BruttoNettoPos.Art = "VorABRech" Then
                TeilBruttoNettoAnzahlung = BruttoNettoPos
            ElseIf BruttoNettoPos.Art = "NachABRech" Then
                TeilBruttoNettoRest = BruttoNettoPos
            End If
        Next

        ' The declaration and every node below are created from this document; nodes from another
        ' XmlDocument could not be appended to it.
        objXMLOut = New XmlDocument

        Dim strAnrede As String = Adresse4.VertretenDurch
        If Adresse4.ZuHaenden <> "" Then
            If strAnrede <> "" Then
                strAnrede = strAnrede & vbNewLine & Adresse4.ZuHaenden
            Else
                strAnrede = Adresse4.ZuHaenden
            End If
        End If

        ' Priorität 1 - Deklaration des globalen Schema

        CIT_Header = objXMLOut.CreateElement("rsm:CrossIndustryInvoice", nsCIT)

        objXMLOut.AppendChild(CIT_Header)

        Dim MyXMLDeclaration As XmlDeclaration = objXMLOut.CreateXmlDeclaration("1.0", "UTF-8", Nothing)
        ' The declaration is inserted in front of the root after the root is appended, so it ends
        ' up as the first node of the output.
        objXMLOut.InsertBefore(MyXMLDeclaration, CIT_Header)
        ' Namespace declarations are written as ordinary attributes on the root through the helper
        ' rather than through a namespace manager.
        clsXMLObjectPropertyConnector.SetAttribute(CIT_Header, "xmlns:a", "urn:un:unece:uncefact:data:standard:QualifiedDataType:100")
        clsXMLObjectPropertyConnector.SetAttribute(CIT_Header, "xmlns:rsm", nsCIT)
        clsXMLObjectPropertyConnector.SetAttribute(CIT_Header, "xmlns:qdt", "urn:un:unece:uncefact:data:standard:QualifiedDataType:10")
        clsXMLObjectPropertyConnector.SetAttribute(CIT_Header, "xmlns:ram", nsRAI)
        clsXMLObjectPropertyConnector.SetAttribute(CIT_Header, "xmlns:xs", "http://www.w3.org/2001/XMLSchema")
        clsXMLObjectPropertyConnector.SetAttribute(CIT_Header, "xmlns:udt", nsUDT)

        Dim CIT_ExchangedDocumentContext As XmlNode

        ' Kopfdaten
        CIT_ExchangedDocumentContext = CIT_Header.AppendChild(objXMLOut.CreateElement("rsm:ExchangedDocumentContext", nsCIT))

        ' TestIndicator
        ' Bei Testbeleg ein Indikator im Kopf ausgeben
        If Me.AuftragStatus <> evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung AndAlso Me.AuftragStatus <> evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift AndAlso Me.AuftragStatus <> evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung Then
            ' Tests Me.AuftragStatus, the object's own status, not the AuftragStatus parameter. A
            ' test indicator is written for any status other than final invoice, credit note or
            ' partial invoice.
            CIT_ExchangedDocumentContext.AppendChild(objXMLOut.CreateElement("ram:TestIndicator")).AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "udt:Indicator", "true"))
        End If
        Dim CIT_GuidelineSpecifiedDocumentContextParameter As XmlNode = CIT_ExchangedDocumentContext.AppendChild(objXMLOut.CreateElement("ram:GuidelineSpecifiedDocumentContextParameter", nsRAI))
        ' Chooses the guideline ID: the XRechnung profile string when _XRechnungErstellen is set,
        ' otherwise the Factur-X extended profile string.
        If _XRechnungErstellen = True Then
            CIT_GuidelineSpecifiedDocumentContextParameter.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:ID", "urn:cen.eu:en16931:2017#compliant#urn:xoev-de:kosit:standard:xrechnung_1.2"))
        Else
            CIT_GuidelineSpecifiedDocumentContextParameter.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:ID", "urn:cen.eu:en16931:2017#conformant#urn:factur-x.eu:1p0:extended"))
        End If
        ' Setting the local variables to Nothing only drops the references; the nodes stay in
        ' objXMLOut.
        CIT_GuidelineSpecifiedDocumentContextParameter = Nothing

        CIT_ExchangedDocumentContext = Nothing

        ' ******** Dokumentbeginn

        Dim CIT_ExchangedDocument As XmlNode = CIT_Header.AppendChild(objXMLOut.CreateElement("rsm:ExchangedDocument", nsCIT))
        ' An empty SonstKey makes AuftragNr the document ID; otherwise SonstKey identifies the
        ' specific partial invoice or credit note.
        If SonstKey = "" Then
            CIT_ExchangedDocument.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:ID", AuftragNr))
        Else
            CIT_ExchangedDocument.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:ID", SonstKey))
        End If

        ' The status text is written as the document name only outside XRechnung.
        If _XRechnungErstellen = False Then
            CIT_ExchangedDocument.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:Name", evrovanProjektauftrag.GetAuftragStatusText(AuftragStatus)))
        End If

        ' TypeCode mapping: credit note gives 381, partial invoice gives 326, and every other
        ' status, including the final invoice, gives 380.
        If AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift Then
            CIT_ExchangedDocument.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:TypeCode", "381"))
        ElseIf AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung Then
            CIT_ExchangedDocument.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:TypeCode", "326"))
        Else
            CIT_ExchangedDocument.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:TypeCode", "380"))
        End If

        Dim CIT_IssueDateTime As XmlNode = CIT_ExchangedDocument.AppendChild(objXMLOut.CreateElement("ram:IssueDateTime", nsRAI))
        ' The issue date is written as eight digits, year then month then day, with the attribute
        ' format="102". The helper returns the text element, so the attribute call can be nested
        ' inside AppendChild.
        CIT_IssueDateTime.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "udt:DateTimeString", Format(Druckdatum, "yyyyMMdd")), "format", "102"))

        CIT_IssueDateTime = Nothing

        Dim CIT_IncludedNote As XmlNode
        ' The emptiness test runs on the RTF-to-ASCII text, so RTF that holds only formatting
        ' produces no note.
        If UtilString.RTF2ASCII(Vortext).Trim <> "" Then
            ' Page-break and GiroCode markers become spaces before trimming. The next line
            ' replaces vbNewLine before the lone LF and CR, so "A CRLF B LF C" becomes A, marker,
            ' B, marker, C; replacing CR first would turn each CRLF into two markers.
            Vortext = RTrim(UtilString.RTF2ASCII(Vortext).Replace(cSeitenvorschub, " ").Replace(cGiroCode, " ").Trim)
            ' Zeilenumbrüche durch ZUGFeRD_Zeilenumbruchzeichen ersetzen
            Vortext = Vortext.Replace(vbNewLine, ZUGFeRD_Zeilenumbruchzeichen).Replace(vbLf, ZUGFeRD_Zeilenumbruchzeichen).Replace(Chr(13), ZUGFeRD_Zeilenumbruchzeichen)
            ' Each non-empty text gets its own IncludedNote, appended in the fixed order Vortext,
            ' Zahltext, Schlußtext.
            CIT_IncludedNote = CIT_ExchangedDocument.AppendChild(objXMLOut.CreateElement("ram:IncludedNote", nsRAI))
            CIT_IncludedNote.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:Content", Vortext))
            CIT_IncludedNote = Nothing
        End If

        Dim CIT_IncludedNoteZahltext As Xml.XmlNode
        If UtilString.RTF2ASCII(Zahltext).Trim <> "" Then
            ' Cleaned exactly like Vortext, with the same order of line-break replacements.
            Zahltext = RTrim(UtilString.RTF2ASCII(Zahltext).Replace(cSeitenvorschub, " ").Replace(cGiroCode, " ").Trim)
            ' Zeilenumbrüche durch ZUGFeRD_Zeilenumbruchzeichen ersetzen
            Zahltext = Zahltext.Replace(vbNewLine, ZUGFeRD_Zeilenumbruchzeichen).Replace(vbLf, ZUGFeRD_Zeilenumbruchzeichen).Replace(Chr(13), ZUGFeRD_Zeilenumbruchzeichen)
            CIT_IncludedNoteZahltext = CIT_ExchangedDocument.AppendChild(objXMLOut.CreateElement("ram:IncludedNote", nsRAI))
            CIT_IncludedNoteZahltext.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:Content", RTrim(Zahltext)))
            CIT_IncludedNoteZahltext = Nothing
        End If

        Dim CIT_IncludedNoteSchluß As XmlNode
        If UtilString.RTF2ASCII(Schlußtext).Trim <> "" Then
            ' Cleaned exactly like Vortext, with the same order of line-break replacements.
            Schlußtext = RTrim(UtilString.RTF2ASCII(Schlußtext).Replace(cSeitenvorschub, " ").Replace(cGiroCode, " ").Trim)
            ' Zeilenumbrüche durch ZUGFeRD_Zeilenumbruchzeichen ersetzen
            Schlußtext = Schlußtext.Replace(vbNewLine, ZUGFeRD_Zeilenumbruchzeichen).Replace(vbLf, ZUGFeRD_Zeilenumbruchzeichen).Replace(Chr(13), ZUGFeRD_Zeilenumbruchzeichen)
            CIT_IncludedNoteSchluß = CIT_ExchangedDocument.AppendChild(objXMLOut.CreateElement("ram:IncludedNote", nsRAI))
            CIT_IncludedNoteSchluß.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:Content", Schlußtext))
            CIT_IncludedNoteSchluß = Nothing
        End If


        CIT_ExchangedDocument = Nothing

        ' The transaction element follows ExchangedDocument under the root. Its children are then
        ' appended in order: agreement, delivery, whatever AddToZUGFeRD2_1_Document adds, and
        ' settlement.
        CIT_SupplyChainTradeTransaction = objXMLOut.CreateElement("rsm:SupplyChainTradeTransaction", nsCIT)
        CIT_Header.AppendChild(CIT_SupplyChainTradeTransaction)

        ' ********** ApplicableHeaderTradeAgreement
        ' BuyerReference
        ' <ram:BuyerReference>991-12342-50</ram:BuyerReference> = Leitweg-Id 
        Dim CIT_ApplicableHeaderTradeAgreement As Xml.XmlNode = CIT_SupplyChainTradeTransaction.AppendChild(objXMLOut.CreateElement("ram:ApplicableHeaderTradeAgreement", nsRAI))
        ' In XRechnung mode, LeitwegID is written as BuyerReference even when it is empty.
        ' Otherwise a BuyerReference appears only if ReferenznummerKunde is non-empty.
        If _XRechnungErstellen = True Then
            CIT_ApplicableHeaderTradeAgreement.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:BuyerReference", LeitwegID))
        ElseIf ReferenznummerKunde <> "" Then
            CIT_ApplicableHeaderTradeAgreement.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:BuyerReference", ReferenznummerKunde))
        End If
        CIT_ApplicableHeaderTradeAgreement = Nothing

        ' ********************* Lieferdaten und Währung
        '***************************************************
        Dim CIT_ApplicableHeaderTradeDelivery As Xml.XmlNode = CIT_SupplyChainTradeTransaction.AppendChild(objXMLOut.CreateElement("ram:ApplicableHeaderTradeDelivery", nsRAI))

        Dim adtWährungen As New tblWährungenTableAdapters.WährungenTableAdapter
        Dim dtWährungen As tblWährungen.WährungenDataTable = adtWährungen.GetDataByWKZID(Druckwaehrung)

        ' Exactly one matching currency row supplies its DINWKZ code. With no rows or several
        ' rows, Druckwährung is used unchanged as the currency code.
        If dtWährungen.Rows.Count = 1 Then
            strWKZ = dtWährungen.Rows(0).Item("DINWKZ")
        Else
            strWKZ = Druckwährung
        End If
        ' This value feeds both InvoiceCurrencyCode and the currencyID attributes in the totals,
        ' so all of them name the same currency.
        Dim strWKZQualified As String = strWKZ

        dtWährungen = Nothing
        adtWährungen = Nothing

        ' Leistungsdatum ermitteln

        RD_Leistungsdatum = #12/31/1899#
        ' The 31.12.1899 value stays in place when no date is found. For a partial invoice, the
        ' record's Leistungsdatum string is converted to a date only when non-empty. For a final
        ' invoice, the nullable header property is used. Other statuses keep the default value.
        If AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung Then
            ' Datum abrufen
            Dim CIT_ABRechnungModel As clsABRechnungModel = GetABRechnung(SonstKey)
            If CIT_ABRechnungModel.Leistungsdatum <> "" Then RD_Leistungsdatum = CIT_ABRechnungModel.Leistungsdatum
            CIT_ABRechnungModel = Nothing
        ElseIf AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung Then
            ' Datum aus dem Projektauftragskopf abholen
            If Me.Leistungsdatum.HasValue Then
                RD_Leistungsdatum = Me.Leistungsdatum.Value
            End If
        End If

        ' Datum 31.12.1899 
        AddToZUGFeRD2_1_Document(objXMLOut, AuftragStatus, SonstKey, SkontoBeträge, RD_Leistungsdatum, _XRechnungErstellen, PDFDateiname)

        ' ********** ApplicableHeaderTradeSettlement
        ' Priorität 7 - Währung
        ' Invoice currency code in coded form, Coded using ISO Code List 4217
        Dim CIT_ApplicableHeaderTradeSettlement As Xml.XmlNode = CIT_SupplyChainTradeTransaction.AppendChild(objXMLOut.CreateElement("ram:ApplicableHeaderTradeSettlement", nsRAI))
        ' InvoiceCurrencyCode is the first child of the settlement element; the payment means,
        ' tax, period, allowance, terms and totals follow in that order.
        CIT_ApplicableHeaderTradeSettlement.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:InvoiceCurrencyCode", strWKZQualified))

        ' ZUGFeRD-Vorgaben Bankverbindungen mit BIC
        ' <ram:SpecifiedTradeSettlementPaymentMeans>
        If IDBankverbindung > 0 Then
            ' Bank data is read only for a positive IDBankverbindung. If the lookup does not
            ' return exactly one row, no SpecifiedTradeSettlementPaymentMeans element is written
            ' at all.
            Dim adtBankverbindung As New tblAuftrag_Kreditoren_KtoStammdatenTableAdapters.Auftrag_Kreditoren_KtoStammdatenTableAdapter
            Dim dtBankverbindung As tblAuftrag_Kreditoren_KtoStammdaten.Auftrag_Kreditoren_KtoStammdatenDataTable = adtBankverbindung.GetDataByID(IDBankverbindung)
            adtBankverbindung = Nothing
            If dtBankverbindung.Rows.Count = 1 Then
                Dim myBankverbindung As tblAuftrag_Kreditoren_KtoStammdaten.Auftrag_Kreditoren_KtoStammdatenRow = dtBankverbindung.Rows(0)

                ' ***********************************
                ' Payment Means
                Dim CIT_SpecifiedTradeSettlementPaymentMeans As XmlNode
                CIT_SpecifiedTradeSettlementPaymentMeans = CIT_ApplicableHeaderTradeSettlement.AppendChild(objXMLOut.CreateElement("ram:SpecifiedTradeSettlementPaymentMeans", nsRAI))
                ' UNTDID 4461
                CIT_SpecifiedTradeSettlementPaymentMeans.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:TypeCode", "30"))
                CIT_SpecifiedTradeSettlementPaymentMeans.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:Information", "Zahlung per Überweisung"))

                Dim CIT_PayeePartyCreditorFinancialAccount As XmlNode
                ' Inside the payment means, the account block (IBAN, account name) must precede
                ' the institution block (BIC).
                CIT_PayeePartyCreditorFinancialAccount = CIT_SpecifiedTradeSettlementPaymentMeans.AppendChild(objXMLOut.CreateElement("ram:PayeePartyCreditorFinancialAccount", nsRAI))
                ' Bankverbindung in den Kreditorenstammdaten: IBAN und Kontoname
                CIT_PayeePartyCreditorFinancialAccount.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:IBANID", myBankverbindung.IBAN))
                CIT_PayeePartyCreditorFinancialAccount.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:AccountName", myBankverbindung.Kontoname))

                CIT_PayeePartyCreditorFinancialAccount = Nothing
                Dim CIT_PayeeSpecifiedCreditorFinancialInstitution As XmlNode
                CIT_PayeeSpecifiedCreditorFinancialInstitution = CIT_SpecifiedTradeSettlementPaymentMeans.AppendChild(objXMLOut.CreateElement("ram:PayeeSpecifiedCreditorFinancialInstitution", nsRAI))
                ' BIC
                CIT_PayeeSpecifiedCreditorFinancialInstitution.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:BICID", myBankverbindung.BIC))

                CIT_PayeeSpecifiedCreditorFinancialInstitution = Nothing
                CIT_SpecifiedTradeSettlementPaymentMeans = Nothing

                ' ***********************************
            End If

        End If
        ' MwSt und Gesamtbetrag

        ' ApplicableTradeTax
        Dim CIT_ApplicableTradeTax As XmlNode = CIT_ApplicableHeaderTradeSettlement.AppendChild(objXMLOut.CreateElement("ram:ApplicableTradeTax", nsRAI))

        ' The tax amount is the NachABRech gross minus its net rounded to two places, rounded
        ' again. For gross 119.00 and net 100.00 this gives 19.00.
        CIT_ApplicableTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:CalculatedAmount", FormatBetrag(UtilDouble.SetNachkomma(TeilBruttoNettoRest.Brutto - UtilDouble.SetNachkomma(TeilBruttoNettoRest.Netto, 2), 2), 2)))

        ' **** Steuer
        ' FXM-628-A1

        CIT_ApplicableTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:TypeCode", "VAT"))

        ' BasisAmount aus dem Betrag der Schlußrechnung und AllowanceChargeBasisAmount aus dem Differenzbetrag
        ' FXM-571-A1 muss exakt beachtet werden

        If (AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung AndAlso Me.AuftragDaten.OhneAB_Vorgänger) OrElse AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung Then
            ' Betrag übergeben / ABRechnungsDaten
            If ListeABRechnungen.Count > 0 AndAlso Not TeilBruttoNettoAnzahlung Is Nothing AndAlso Math.Abs(TeilBruttoNettoAnzahlung.Brutto - TeilBruttoNettoRest.Brutto) >= 0.01 Then
                ' Betrag, der bei der Differenzbildung berücksichtigt wird FXM-571-A1
                CIT_ApplicableTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:BasisAmount", FormatBetrag(UtilDouble.SetNachkomma(TeilBruttoNettoRest.Netto, 2), 2)))
                ' Reached only for a partial invoice without predecessor or a final invoice, when
                ' ListeABRechnungen is non-empty, a VorABRech entry exists, and the gross amounts
                ' differ by at least 0.01. Outside XRechnung, the net of VorABRech goes to
                ' LineTotalBasisAmount and the negated net difference to
                ' AllowanceChargeBasisAmount. For nets 1000 and 600 these are 1000 and -400.
                If _XRechnungErstellen = False Then
                    CIT_ApplicableTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:LineTotalBasisAmount", FormatBetrag(UtilDouble.SetNachkomma(TeilBruttoNettoAnzahlung.Netto, 2), 2)))
                    CIT_ApplicableTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:AllowanceChargeBasisAmount", FormatBetrag(UtilDouble.SetNachkomma(-(TeilBruttoNettoAnzahlung.Netto - TeilBruttoNettoRest.Netto), 2), 2)))
                End If
            Else
                ' FXM-628-A1
                CIT_ApplicableTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:BasisAmount", FormatBetrag(UtilDouble.SetNachkomma(TeilBruttoNettoRest.Netto, 2), 2)))
            End If
        Else
            ' Every branch writes the same BasisAmount, the rounded net of the NachABRech entry;
            ' the branches differ only in the extra basis elements written above.
            CIT_ApplicableTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:BasisAmount", FormatBetrag(UtilDouble.SetNachkomma(TeilBruttoNettoRest.Netto, 2), 2)))
        End If

        ' The tax category defaults to S. It becomes AE when the record matching the status has
        ' RechnungParagraph13 set: the partial-invoice record for a partial invoice, the object
        ' itself for a final invoice, or the credit-note record for a credit note.
        Dim CategoryCode As String = "S"

        Select Case AuftragStatus

            Case evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung
                Dim cit_ABRechnungModel As clsABRechnungModel = GetABRechnung(SonstKey)
                If cit_ABRechnungModel.RechnungParagraph13 = True Then
                    CategoryCode = "AE"
                End If
            Case evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung
                If RechnungParagraph13 = True Then
                    CategoryCode = "AE"
                End If
            Case evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift
                Dim RD_Gutschrift As clsGutschriftModel = GetGutschrift(SonstKey)
                If RD_Gutschrift.RechnungParagraph13 = True Then
                    CategoryCode = "AE"
                End If
                RD_Gutschrift = Nothing
        End Select

        CIT_ApplicableTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:CategoryCode", CategoryCode))

        ' The rate comes from UST when MWST is 4. Otherwise it is the MWSTProzent of the
        ' NachABRech entry.
        If MWST = 4 Then ' Ohne MwSt.
            CIT_ApplicableTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:RateApplicablePercent", FormatBetrag(UST, 2)))
        Else
            CIT_ApplicableTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:RateApplicablePercent", FormatBetrag(TeilBruttoNettoRest.MWSTProzent, 2)))
        End If

        CIT_ApplicableTradeTax = Nothing

        ' Leistungszeitraum

        If AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung Then
            ' <ram:BillingSpecifiedPeriod>
            Dim cit_ABRechnungModel As clsABRechnungModel = GetABRechnung(SonstKey)

            ' AHS-110-A1
            If cit_ABRechnungModel.LeistungszeitraumDefiniert = True Then

                Dim CIT_BillingSpecifiedPeriod As XmlNode
                CIT_BillingSpecifiedPeriod = CIT_ApplicableHeaderTradeSettlement.AppendChild(objXMLOut.CreateElement("ram:BillingSpecifiedPeriod", nsRAI))
                ' The period element is created whenever LeistungszeitraumDefiniert is set, even
                ' if neither date passes the checks. Each date is written only if its string is
                ' non-empty and IsDate accepts it. The description is added only outside
                ' XRechnung.
                Dim LeistungsDatum As String = cit_ABRechnungModel.Leistungsdatum
                If _XRechnungErstellen = False AndAlso cit_ABRechnungModel.Beschreibung_Leistungszeitraum <> "" Then
                    CIT_BillingSpecifiedPeriod.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:Description", cit_ABRechnungModel.Beschreibung_Leistungszeitraum))
                End If

                If LeistungsDatum <> "" AndAlso IsDate(LeistungsDatum) = True Then
                    Dim StartDateTime As XmlNode = CIT_BillingSpecifiedPeriod.AppendChild(objXMLOut.CreateElement("ram:StartDateTime", nsRAI))
                    StartDateTime.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "udt:DateTimeString", Format(CDate(LeistungsDatum), "yyyyMMdd")),
                                                           "format", "102"))
                    StartDateTime = Nothing
                End If
                ' End Date
                ' AHS-111-A1
                LeistungsDatum = cit_ABRechnungModel.BisLeistungsdatum
                If LeistungsDatum <> "" AndAlso IsDate(LeistungsDatum) = True Then
                    Dim ApplicableEndDateTime As XmlNode = CIT_BillingSpecifiedPeriod.AppendChild(objXMLOut.CreateElement("ram:EndDateTime", nsRAI))
                    ApplicableEndDateTime.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "udt:DateTimeString", Format(CDate(LeistungsDatum), "yyyyMMdd")),
                                                           "format", "102"))
                    ApplicableEndDateTime = Nothing
                End If
                CIT_BillingSpecifiedPeriod = Nothing

            End If

            cit_ABRechnungModel = Nothing
        ElseIf AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung Then
            ' Leistungszeitraum: Nur ausgeben, wenn definiert.
            If LeistungszeitraumDefiniert = True Then
                Dim CIT_BillingSpecifiedPeriod As XmlNode
                CIT_BillingSpecifiedPeriod = CIT_ApplicableHeaderTradeSettlement.AppendChild(objXMLOut.CreateElement("ram:BillingSpecifiedPeriod", nsRAI))
                ' For the final invoice, a date counts only if it has a value and lies after the
                ' 31.12.1899 default, so the unset value never reaches the XML.
                If Leistungsdatum.HasValue AndAlso Leistungsdatum > #12/31/1899# Then
                    Dim StartDateTime As XmlNode = CIT_BillingSpecifiedPeriod.AppendChild(objXMLOut.CreateElement("ram:StartDateTime", nsRAI))
                    StartDateTime.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "udt:DateTimeString", Format(Leistungsdatum, "yyyyMMdd")),
                                                           "format", "102"))

                    StartDateTime = Nothing
                End If

                If BisLeistungsdatum.HasValue AndAlso BisLeistungsdatum > #12/31/1899# Then
                    Dim ApplicableEndDateTime As XmlNode = CIT_BillingSpecifiedPeriod.AppendChild(objXMLOut.CreateElement("ram:EndDateTime", nsRAI))
                    ApplicableEndDateTime.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "udt:DateTimeString", Format(BisLeistungsdatum, "yyyyMMdd")),
                                                           "format", "102"))
                    ApplicableEndDateTime = Nothing
                End If

                CIT_BillingSpecifiedPeriod = Nothing
            End If
        End If


        ' <ram:SpecifiedTradeAllowanceCharge>
        ' Prio1 - FXM-634-A1

        If (AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung AndAlso Me.AuftragDaten.OhneAB_Vorgänger) OrElse AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung Then
            ' The allowance for earlier partial invoices is the net difference VorABRech minus
            ' NachABRech, written with ChargeIndicator false. It appears only when that difference
            ' is at least 0.01; for nets 1000 and 600 it is 400. Unlike the tax block above, this
            ' test uses net amounts and does not check ListeABRechnungen or whether VorABRech is
            ' Nothing.
            If Math.Abs(TeilBruttoNettoAnzahlung.Netto - TeilBruttoNettoRest.Netto) >= 0.01 Then
                Dim ADA_SpecifiedTradeAllowanceCharge As XmlNode = CIT_ApplicableHeaderTradeSettlement.AppendChild(objXMLOut.CreateElement("ram:SpecifiedTradeAllowanceCharge", nsRAI))
                ADA_SpecifiedTradeAllowanceCharge.AppendChild(objXMLOut.CreateElement("ram:ChargeIndicator", nsRAI)).AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "udt:Indicator", "false"))

                ADA_SpecifiedTradeAllowanceCharge.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:ActualAmount", FormatBetrag(UtilDouble.SetNachkomma(TeilBruttoNettoAnzahlung.Netto - TeilBruttoNettoRest.Netto, 4), 2)))

                ADA_SpecifiedTradeAllowanceCharge.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:Reason", "Abschlagsrechnung(en)"))

                Dim CIT_CategoryTradeTax As XmlNode = ADA_SpecifiedTradeAllowanceCharge.AppendChild(objXMLOut.CreateElement("ram:CategoryTradeTax", nsRAI))
                CIT_CategoryTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:TypeCode", "VAT"))


                ' The allowance's tax category is chosen from MWST alone: 4 gives AE with the
                ' NachABRech rate, 3 gives K with rate 0, and anything else gives S. This is
                ' independent of the RechnungParagraph13 choice made for the header tax.
                If MWST = 4 Then
                    CIT_CategoryTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:CategoryCode", "AE"))
                    ' MWSTBetrag
                    CIT_CategoryTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:RateApplicablePercent", FormatBetrag(TeilBruttoNettoRest.MWSTProzent, 2)))

                ElseIf MWST = 3 Then
                    CIT_CategoryTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:CategoryCode", "K"))
                    CIT_CategoryTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:RateApplicablePercent", FormatBetrag(0, 2)))
                Else
                    CIT_CategoryTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:CategoryCode", "S"))
                    CIT_CategoryTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:RateApplicablePercent", FormatBetrag(TeilBruttoNettoRest.MWSTProzent, 2)))
                End If
                CIT_CategoryTradeTax = Nothing
                ADA_SpecifiedTradeAllowanceCharge = Nothing

            End If
        End If


        ' Priorität 1 - SpecificationPaymentTerms

        Dim CIT_SpecifiedTradePaymentTerms As XmlNode = CIT_ApplicableHeaderTradeSettlement.AppendChild(objXMLOut.CreateElement("ram:SpecifiedTradePaymentTerms", nsRAI))

        ' Each Skonto entry produces its own Description followed by a DueDateDateTime. A null or
        ' empty list produces a single DueDateDateTime with no description.
        If Not SkontoBeträge Is Nothing AndAlso SkontoBeträge.Count > 0 Then
            For Each SB As clsSkontoTeilbetrag In SkontoBeträge
                ' A rate of 1 or more is taken as a percentage, while a smaller rate is a fraction
                ' multiplied by 100, so 3 and 0.03 both print as three percent. XRechnung uses the
                ' #SKONTO#TAGE=…#PROZENT=…# layout; otherwise plain text is written.
                If SB.SkontoSatz >= 1 Then
                    If _XRechnungErstellen = True Then
                        ' SH-BemerkungSkonto-1-1
                        ' Ziel und Skontosatz
                        CIT_SpecifiedTradePaymentTerms.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:Description", "#SKONTO#TAGE=" & SB.SkontoZiel & "#PROZENT=" & FormatBetrag(SB.SkontoSatz, 2) & "#"))
                    Else
                        CIT_SpecifiedTradePaymentTerms.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:Description", "Skonto " & FormatBetrag(SB.SkontoSatz, 2) & " Prozent"))
                    End If
                Else
                    ' SatzSkonto ist nur 0.04
                    If _XRechnungErstellen = True Then
                        CIT_SpecifiedTradePaymentTerms.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:Description", "#SKONTO#TAGE=" & SB.SkontoZiel & "#PROZENT=" & FormatBetrag(SB.SkontoSatz * 100, 2) & "#"))
                    Else
                        CIT_SpecifiedTradePaymentTerms.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:Description", "Skonto " & FormatBetrag(SB.SkontoSatz * 100, 2) & " Prozent"))
                    End If

                End If

                ' FC-17-A1 / Die Einzelnen Zahlungsbedingungen sind eigenständig und müssen demnach auch alle Informationen führen
                ' <ram:DueDateDateTime>
                Dim DueDateDateTime As XmlNode = CIT_SpecifiedTradePaymentTerms.AppendChild(objXMLOut.CreateElement("ram:DueDateDateTime", nsRAI))
                ' Every Skonto entry repeats the same Zahlzieldatum; the Skonto days appear only
                ' inside the description text.
                DueDateDateTime.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "udt:DateTimeString", Format(Zahlzieldatum, "yyyyMMdd")), "format", "102"))

                DueDateDateTime = Nothing

                If SB.SkontoBasisbetrag > 0 Then

                End If
            Next
        Else
            ' <ram:DueDateDateTime>
            Dim DueDateDateTime As XmlNode = CIT_SpecifiedTradePaymentTerms.AppendChild(objXMLOut.CreateElement("ram:DueDateDateTime", nsRAI))
            DueDateDateTime.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "udt:DateTimeString", Format(Zahlzieldatum, "yyyyMMdd")), "format", "102"))

            DueDateDateTime = Nothing
        End If


        CIT_SpecifiedTradePaymentTerms = Nothing

        ' Priorität 1 - Betrag 
        ' Summen
        Dim ADB_SpecifiedTradeSettlementMonetarySummation As XmlNode = CIT_ApplicableHeaderTradeSettlement.AppendChild(objXMLOut.CreateElement("ram:SpecifiedTradeSettlementHeaderMonetarySummation", nsRAI))
        ' LineTotalAmount is the net of the VorABRech entry, while TaxBasisTotalAmount below is
        ' the net of NachABRech. The allowance in between links the two: 1000 minus 400 gives 600.
        ADB_SpecifiedTradeSettlementMonetarySummation.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:LineTotalAmount", FormatBetrag(UtilDouble.SetNachkomma(TeilBruttoNettoAnzahlung.Netto, 2), 2)))

        ' FXM-571-A1
        ' Effektiver Abzugsbetrag für Abschlagsrechnungen (Netto)

        If (AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung AndAlso Me.AuftragDaten.OhneAB_Vorgänger) OrElse AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung Then
            ' Same condition and difference as the SpecifiedTradeAllowanceCharge above, so the
            ' header total matches the allowance line. Here the value is rounded to two places,
            ' there to four before formatting.
            If Math.Abs(TeilBruttoNettoAnzahlung.Netto - TeilBruttoNettoRest.Netto) >= 0.01 Then
                ' Anzahlung
                ADB_SpecifiedTradeSettlementMonetarySummation.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:AllowanceTotalAmount", FormatBetrag(UtilDouble.SetNachkomma(TeilBruttoNettoAnzahlung.Netto - TeilBruttoNettoRest.Netto, 2), 2)))
            End If
        End If

        ' Effektiver Basisbetrag
        'FXM-571-A1 
        ADB_SpecifiedTradeSettlementMonetarySummation.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:TaxBasisTotalAmount", FormatBetrag(UtilDouble.SetNachkomma(TeilBruttoNettoRest.Netto, 2), 2)))

        ' Unlike CalculatedAmount in the tax block, the NachABRech net is not rounded before
        ' subtracting; the result carries the currencyID attribute.
        ADB_SpecifiedTradeSettlementMonetarySummation.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:TaxTotalAmount", FormatBetrag(UtilDouble.SetNachkomma(TeilBruttoNettoRest.Brutto - TeilBruttoNettoRest.Netto, 2), 2)), "currencyID", strWKZQualified))

        ' Rechnungsbetrag
        If _XRechnungErstellen = True Then
            ' GrandTotalAmount gets a currencyID attribute only outside XRechnung. Its value, the
            ' NachABRech gross, is also written unchanged as DuePayableAmount below.
            ADB_SpecifiedTradeSettlementMonetarySummation.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:GrandTotalAmount", FormatBetrag(UtilDouble.SetNachkomma(TeilBruttoNettoRest.Brutto, 2), 2)))
        Else
            ADB_SpecifiedTradeSettlementMonetarySummation.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:GrandTotalAmount", FormatBetrag(UtilDouble.SetNachkomma(TeilBruttoNettoRest.Brutto, 2), 2)), "currencyID", strWKZQualified))
        End If

        ADB_SpecifiedTradeSettlementMonetarySummation.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:DuePayableAmount", FormatBetrag(UtilDouble.SetNachkomma(TeilBruttoNettoRest.Brutto, 2), 2)))

        ADB_SpecifiedTradeSettlementMonetarySummation = Nothing

        CIT_ApplicableHeaderTradeSettlement = Nothing

        ' The caller receives the temporary file name produced at the start; the finished XML is
        ' already available in objXMLOut.
        Return strTempFilename

    End Function
#End Region


End Class
