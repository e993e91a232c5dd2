' Builds a ZUGFeRD 1.0 extended invoice as an in-memory XmlDocument from the order's addresses,
' texts, partial amounts and cash-discount terms, and exposes the order's e-invoice settings kept
' as extra-data rows. The builder returns a temporary file name that it creates first, while the
' document itself goes back through the ByRef parameter. A final helper receives the document, the
' cash-discount list and the service date. The settings properties share one integer variant read
' back through bit tests. Its setter raises change notifications for the flags derived from it,
' and the Leitweg-ID check depends on the XRechnung flag. Option Compare Text makes every string
' "=" and "<>" below case-insensitive.
Option Compare Text

Imports System.Collections.ObjectModel
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling
Imports Quatero.Basis
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Datentypen

Imports Quatero.Terminplaner.Allgemein
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Adressen.Allgemein
Imports Quatero.Terminplaner.Allgemein.TerminEinstellungen
Imports Quatero.Basis.Datenbank.TableadapterHelfer
Imports Quatero.Basis.DataSets.tblAuftrag.AuftragRow
Imports evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten
Imports Quatero.Basis.Interfaces
Imports Quatero.Basis.clsDataSetsAllg
Imports Quatero.ProjektRegieauftrag.Basis.clsZUGFeRD_Tools
Imports quatero.Druckengine.Interfaces


Partial Public Class clsProjektauftrag
    Inherits Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling
    Implements IProjektRegieVorgang, IZUGFeRDErzeugung, IDisposable, IZUGFeRD_DateianhangVerarbeitung

    ''' <summary>
    ''' Page-break marker that may appear in the RTF texts; it is replaced by a space before a text
    ''' goes into an XML note.
    ''' </summary>
    Private Const cSeitenvorschub As String = "<Seitenvorschub>"

    ''' <summary>
    ''' <P>Die Ausgabe einer ZUGFeRD-konformen XML-Datei 
    ''' aus einer Rechnung bis max. Version ZUGFeRD_1p0 extended.</P> 
    ''' <P>Parameter SonstKey = tblAuftrag_SonstDaten.Auftr_ID!WeiteresUnterscheidungsmerkmal. 
    ''' Wenn dieser leer ist, wird die AuftragNr für das ID-Feld verwendet.
    ''' Der Parameter SonstKey kann z.B. bei Abschlagsrechnungen verwendet werden.</P>
    ''' </summary>
    ''' <param name="AuftragStatus">Status der Druckvariante</param>
    ''' <param name="Druckdatum">Datum der Rechnung</param>
    ''' <param name="Druckwährung">WKZ der Rechnung</param>
    ''' <param name="Teilbeträge">ausgewiesene Beträge für die PDF-Rechnung</param>
    ''' <param name="SkontoBeträge">Array der Skonto-Beträge</param>
    ''' <remarks>Ein Ausgabe aus Kleinbeträgen im ZUGFeRD-Format ist derzeit ankunftstechnisch(?) völlig unsinnig. Schließlich haben die Kleinstbeträge ihre Rechnungen ja schon als herkömmliche PDF erhalten.
    ''' Daher wird der Betrag für XML=PDF auf 2 Nachkommastellen gerundet.
    ''' <EM>Nachtrag: Da auf Rechnungen Steuerbeträge mit mehr als 2 Dezimalstelen stehen, kommt es zu Abweichungen, 
    ''' die seitens Prüfstellen verweigert werden. Das bedeutet, wenn ein Fehler/Abweichung von > 1 Cent durch Zahlengenauigkeit
    ''' auftritt, weist die PDF-Rechnung diesen nicht aus.</EM></remarks>
    Public Function CreateZUGFeRDBasicXMLDatei(ByVal AuftragStatus As TypAuftragStatus, ByVal SonstKey As String, ByVal Druckdatum As Date,
                          ByVal Druckwährung As String,
                          ByVal Zahlzieldatum As Date,
                          ByVal Teilbeträge As Collection(Of clsBruttoNettoBetrag),
                          ByVal VorgabeXMLDateiname As String,
                          ByVal SkontoBeträge As List(Of clsSkontoTeilbetrag),
                          ByVal Vortext As String,
                          ByVal Zahltext As String,
                          ByVal Schlußtext As String,
                          ByRef objXMLOut As System.Xml.XmlDocument) As String
        Dim xmlNodeRoot As Xml.XmlNode
        Dim xmlNodeDocContext As Xml.XmlNode
        Dim xmlNodeChild As Xml.XmlNode
        Dim wertActualAmount As Double = 0
        Dim wertCalculatedAmount As Double = 0
        Dim strZUGFeRD_TempDateiname As String = CreateZUGFeRD_TempDateiname()
        Dim objVTIE As String
        Dim WKZ_ISO As String
        Dim strUrnStandard1 As String = "urn:ferd:CrossIndustryDocument:invoice:1p0"
        Dim strUrnStandard12 As String = "urn:un:unece:uncefact:data:standard:ReusableAggregateBusinessInformationEntity:12"
        Dim strUrnStandard15 As String = "urn:un:unece:uncefact:data:standard:UnqualifiedDataType:15"
        Dim AuftragsbruttobetragGesamt As clsBruttoNettoBetrag = Nothing
        Dim TeilbetragLeistung As clsBruttoNettoBetrag = Nothing
        Dim strEmpfangerVertretenDurch As String

        ' Picks the total before deduction ("VorABRech") and the amount after deduction
        ' ("NachABRech") out of the partial amounts. If an Art occurs twice, the last one wins. If
        ' an Art is missing, its variable stays Nothing.
        For Each Teilbetrag In Teilbeträge
            If Teilbetrag.Art = "VorABRech" Then
                AuftragsbruttobetragGesamt = Teilbetrag
            ElseIf Teilbetrag.Art = "NachABRech" Then
                TeilbetragLeistung = Teilbetrag
            End If
        Next
        ' A new document replaces whatever the caller passed in, so the ByRef argument never
        ' carries old content into the result.
        objXMLOut = New System.Xml.XmlDocument()
        'Root item
        strEmpfangerVertretenDurch = Me.Adresse4.VertretenDurch
        ' Joins the recipient's representative and "for the attention of" with a CRLF when both
        ' are set; otherwise whichever one is non-empty is used.
        If Me.Adresse4.ZuHaenden <> "" Then
            If strEmpfangerVertretenDurch <> "" Then
                strEmpfangerVertretenDurch = strEmpfangerVertretenDurch & vbCrLf & Me.Adresse4.ZuHaenden
            Else
                strEmpfangerVertretenDurch = Me.Adresse4.ZuHaenden
            End If
        End If

        xmlNodeRoot = objXMLOut.CreateElement("rsm:CrossIndustryDocument", strUrnStandard1)
        objXMLOut.AppendChild(xmlNodeRoot)

        ' The UTF-8 declaration has to come before the root element, so it is inserted ahead of
        ' the root after the root has been appended.
        objXMLOut.InsertBefore(objXMLOut.CreateXmlDeclaration("1.0", "UTF-8", vbNullString), xmlNodeRoot)

        ' Declares the rsm, ram and udt prefixes on the root so that child elements created with
        ' these prefixes serialize without repeated xmlns attributes.
        clsXMLObjectPropertyConnector.SetAttribute(xmlNodeRoot, "xmlns:rsm", strUrnStandard1)
        clsXMLObjectPropertyConnector.SetAttribute(xmlNodeRoot, "xmlns:ram", strUrnStandard12)
        clsXMLObjectPropertyConnector.SetAttribute(xmlNodeRoot, "xmlns:udt", strUrnStandard15)
        '
        xmlNodeDocContext = objXMLOut.CreateElement("rsm:SpecifiedExchangedDocumentContext", strUrnStandard1)
        xmlNodeRoot.AppendChild(xmlNodeDocContext)
        ' Tests the object's own AuftragStatus, not the parameter. Only final invoices, credit
        ' notes and progress invoices omit the test indicator; every other status marks the
        ' document as a test.
        If Me.AuftragStatus <> TypAuftragStatus.StatusSchlußRechnung AndAlso Me.AuftragStatus <> TypAuftragStatus.StatusGutschrift AndAlso Me.AuftragStatus <> TypAuftragStatus.StatusAbschlagRechnung Then
            xmlNodeDocContext.AppendChild(objXMLOut.CreateElement("TestIndicator")).AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "Indicator", "true"))
        End If
        xmlNodeChild = objXMLOut.CreateElement("ram:GuidelineSpecifiedDocumentContextParameter", strUrnStandard12)
        xmlNodeDocContext.AppendChild(xmlNodeChild)
        xmlNodeChild.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:ID", "urn:ferd:CrossIndustryDocument:invoice:1p0:extended"))
        'Header
        xmlNodeDocContext = objXMLOut.CreateElement("rsm:HeaderExchangedDocument", strUrnStandard1)
        xmlNodeRoot.AppendChild(xmlNodeDocContext)
        If SonstKey = "" Then
            xmlNodeDocContext.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:ID", Me.AuftragNr))
        Else
            xmlNodeDocContext.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:ID", SonstKey))
        End If
        xmlNodeDocContext.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:Name", evrovanProjektauftrag.GetAuftragStatusText(AuftragStatus)))
        ' 380 is the UN/EDIFACT document type code for a commercial invoice.
        xmlNodeDocContext.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:TypeCode", "380"))
        xmlNodeDocContext.AppendChild(objXMLOut.CreateElement("ram:IssueDateTime", strUrnStandard12))
        xmlNodeChild = clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "udt:DateTimeString", Format(Druckdatum, "yyyyMMdd"))
        ' Format "102" is the date format qualifier for yyyyMMdd, matching the Format call above.
        clsXMLObjectPropertyConnector.SetAttribute(xmlNodeChild, "format", "102")
        ' The last child of the header is the IssueDateTime element just appended, so the date
        ' string is nested inside it.
        xmlNodeDocContext.ChildNodes.Item(xmlNodeDocContext.ChildNodes.Count - 1).AppendChild(xmlNodeChild)
        ' A note is written only when the text still holds something after RTF is stripped and the
        ' result is trimmed.
        If Trim(UtilString.RTF2ASCII(Vortext)) <> "" Then
            xmlNodeChild = xmlNodeDocContext.AppendChild(objXMLOut.CreateElement("ram:IncludedNote", strUrnStandard12))
            ' Normalizes every line ending to CRLF through a placeholder. For "a\r\nb\nc\rd", the
            ' CRLF becomes the placeholder, the lone LF becomes CRLF and is then turned into the
            ' placeholder too, and the lone CR becomes CRLF. Restoring the placeholder gives
            ' "a\r\nb\r\nc\r\nd".
            Vortext = Vortext.Replace(vbCrLf, "vbCrLf").Replace(vbLf, vbCrLf).Replace(vbCrLf, "vbCrLf").Replace(vbCr, vbCrLf).Replace("vbCrLf", vbCrLf)
            xmlNodeChild.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:Content", Trim(UtilString.RTF2ASCII(Vortext).Replace(cSeitenvorschub, " ").Replace(cGiroCode, " "))))
            xmlNodeChild = Nothing
        End If
        If Trim(UtilString.RTF2ASCII(Zahltext)) <> "" Then
            xmlNodeChild = xmlNodeDocContext.AppendChild(objXMLOut.CreateElement("ram:IncludedNote", strUrnStandard12))
            xmlNodeChild.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:Content", Trim(UtilString.RTF2ASCII(Zahltext).Replace(cSeitenvorschub, " ").Replace(cGiroCode, " "))))
            xmlNodeChild = Nothing
        End If
        If Trim(UtilString.RTF2ASCII(Schlußtext)) <> "" Then
            xmlNodeChild = xmlNodeDocContext.AppendChild(objXMLOut.CreateElement("ram:IncludedNote", strUrnStandard12))
            xmlNodeChild.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:Content", Trim(UtilString.RTF2ASCII(Schlußtext).Replace(cSeitenvorschub, " ").Replace(cGiroCode, " "))))
            xmlNodeChild = Nothing
        End If
        ' The company information always gets its own note. The representative text, when present,
        ' is added as a second Content element in that same note, found again as the header's last
        ' child.
        xmlNodeDocContext.AppendChild(objXMLOut.CreateElement("ram:IncludedNote", strUrnStandard12))
        xmlNodeChild = clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:Content", GetFirmenContent())
        xmlNodeDocContext.ChildNodes.Item(xmlNodeDocContext.ChildNodes.Count - 1).AppendChild(xmlNodeChild)
        If strEmpfangerVertretenDurch <> "" Then
            xmlNodeChild = clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:Content", strEmpfangerVertretenDurch)
            xmlNodeDocContext.ChildNodes.Item(xmlNodeDocContext.ChildNodes.Count - 1).AppendChild(xmlNodeChild)
        End If

        xmlNodeDocContext = objXMLOut.CreateElement("rsm:SpecifiedSupplyChainTradeTransaction", strUrnStandard1)
        xmlNodeRoot.AppendChild(xmlNodeDocContext)

        xmlNodeDocContext.AppendChild(objXMLOut.CreateElement("ram:ApplicableSupplyChainTradeAgreement", strUrnStandard12))
        xmlNodeDocContext.AppendChild(objXMLOut.CreateElement("ram:ApplicableSupplyChainTradeDelivery", strUrnStandard12))

        ' Looks up the currency code. When exactly one row matches, its DINWKZ value is used as
        ' the ISO code; on zero or several matches the given code is used unchanged.
        Dim tWährung As New tblWährungenTableAdapters.WährungenTableAdapter
        Dim cWährung As tblWährungen.WährungenDataTable = tWährung.GetDataByWKZ(Druckwaehrung)
        If cWährung.Rows.Count = 1 Then
            objVTIE = CStr(cWährung.Rows.Item(0).Item("DINWKZ"))
        Else
            objVTIE = Druckwährung
        End If
        WKZ_ISO = objVTIE
        cWährung = Nothing
        tWährung = Nothing

        'Totals
        Dim curChildSettlement As Xml.XmlNode = xmlNodeDocContext.AppendChild(objXMLOut.CreateElement("ram:ApplicableSupplyChainTradeSettlement", strUrnStandard12))
        curChildSettlement.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:InvoiceCurrencyCode", WKZ_ISO))
        Dim curChildTrade As Xml.XmlNode = curChildSettlement.AppendChild(objXMLOut.CreateElement("ram:ApplicableTradeTax", strUrnStandard12))
        ' Tax is the gross minus the net rounded to 2 places, then rounded again. Example: gross
        ' 119.0048 and net 100.004 give 119.0048 − 100.00 = 19.0048, written as 19.00.
        curChildTrade.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:CalculatedAmount", FormatBetrag(UtilDouble.SetNachkomma(TeilbetragLeistung.Brutto - UtilDouble.SetNachkomma(TeilbetragLeistung.Netto, 2), 2), 2)), "currencyID", WKZ_ISO))
        curChildTrade.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:TypeCode", "VAT"))
        ' Deduction details are written only for a final invoice, or a progress invoice with no
        ' earlier progress invoices, when a total before deduction exists.
        If ((AuftragStatus = TypAuftragStatus.StatusAbschlagRechnung AndAlso Me.AuftragDaten.OhneAB_Vorgänger) OrElse AuftragStatus = TypAuftragStatus.StatusSchlußRechnung) AndAlso Not AuftragsbruttobetragGesamt Is Nothing Then
            ' A difference of at least one cent means earlier payments were deducted. Example: net
            ' 1000 before and 400 after gives a line total basis of 1000 and an allowance basis of
            ' −600.
            If Math.Abs(AuftragsbruttobetragGesamt.Brutto - TeilbetragLeistung.Brutto) >= 0.01 Then
                curChildTrade.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:BasisAmount", FormatBetrag(UtilDouble.SetNachkomma(TeilbetragLeistung.Netto, 2), 2)), "currencyID", WKZ_ISO))
                curChildTrade.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:LineTotalBasisAmount", FormatBetrag(UtilDouble.SetNachkomma(AuftragsbruttobetragGesamt.Netto, 2), 2)), "currencyID", WKZ_ISO))
                curChildTrade.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:AllowanceChargeBasisAmount", FormatBetrag(UtilDouble.SetNachkomma(-(AuftragsbruttobetragGesamt.Netto - TeilbetragLeistung.Netto), 2), 2)), "currencyID", WKZ_ISO))
            Else
                curChildTrade.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:BasisAmount", FormatBetrag(UtilDouble.SetNachkomma(TeilbetragLeistung.Netto, 2), 2)), "currencyID", WKZ_ISO))
            End If
        Else
            curChildTrade.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:BasisAmount", FormatBetrag(UtilDouble.SetNachkomma(TeilbetragLeistung.Netto, 2), 2)), "currencyID", WKZ_ISO))
        End If
        ' For MWST 4 the percentage comes from the order's UST; in all other cases it comes from
        ' the rate of the amount after deduction.
        If Me.MWST = 4 Then
            curChildTrade.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:ApplicablePercent", FormatBetrag(Me.UST, 2)))
        Else
            curChildTrade.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:ApplicablePercent", FormatBetrag(TeilbetragLeistung.MWSTProzent, 2)))
        End If
        curChildTrade = Nothing

        ' SpecifiedTradeAllowanceCharge: Rabatt
        Dim curChildTrade4Lev As Xml.XmlNode = curChildSettlement.AppendChild(objXMLOut.CreateElement("ram:SpecifiedTradeAllowanceCharge", strUrnStandard12))
        curChildTrade4Lev.AppendChild(objXMLOut.CreateElement("ram:ChargeIndicator", strUrnStandard12)).AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "udt:Indicator", "false"))

        clsXMLObjectPropertyConnector.SetAttribute(curChildTrade4Lev.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:ActualAmount", FormatBetrag(UtilDouble.SetNachkomma(AuftragsbruttobetragGesamt.Netto - TeilbetragLeistung.Netto, 4), 2))), "currencyID", WKZ_ISO)

        Dim curCatTradeTax As Xml.XmlNode = curChildTrade4Lev.AppendChild(objXMLOut.CreateElement("ram:CategoryTradeTax", strUrnStandard12))
        curCatTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:TypeCode", "VAT"))
        ' Maps MWST to the tax category: 4 gives "AE" and 3 gives "IC", both with the order's UST,
        ' and any other value gives "S" with the partial amount's rate.
        If Me.MWST = 4 Then
            curCatTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:CategoryCode", "AE"))
            curCatTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:ApplicablePercent", FormatBetrag(Me.UST, 2)))
        ElseIf Me.MWST = 3 Then
            curCatTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:CategoryCode", "IC"))
            curCatTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:ApplicablePercent", FormatBetrag(Me.UST, 2)))
        Else
            curCatTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:CategoryCode", "S"))
            curCatTradeTax.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:ApplicablePercent", FormatBetrag(TeilbetragLeistung.MWSTProzent, 2)))
        End If
        curCatTradeTax = Nothing
        curChildTrade4Lev = Nothing

        ' Writes one payment-terms block per cash-discount entry. A null or empty list produces
        ' none.
        If Not SkontoBeträge Is Nothing AndAlso SkontoBeträge.Count > 0 Then
            For Each Skontojed In SkontoBeträge
                Dim curChildTrade2 As Xml.XmlNode = curChildSettlement.AppendChild(objXMLOut.CreateElement("ram:SpecifiedTradePaymentTerms", strUrnStandard12))
                ' A rate of 1 or more is taken as already being a percentage; a smaller rate is
                ' taken as a fraction and multiplied by 100, so 0.02 is described as 2 percent.
                If Skontojed.SkontoSatz >= 1 Then
                    curChildTrade2.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:Description", "Skonto " & FormatBetrag(Skontojed.SkontoSatz, 2) & " Prozent"))
                Else
                    curChildTrade2.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:Description", "Skonto " & FormatBetrag(Skontojed.SkontoSatz * 100, 2) & " Prozent"))
                End If
                Dim curChildTradeDate As Xml.XmlNode = curChildTrade2.AppendChild(objXMLOut.CreateElement("ram:DueDateDateTime", strUrnStandard12))
                curChildTradeDate.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "udt:DateTimeString", Format(Zahlzieldatum, "yyyyMMdd")), "format", "102"))
                curChildTradeDate = Nothing
                Dim curChildTrade2ChildTrade As Xml.XmlNode = curChildTrade2.AppendChild(objXMLOut.CreateElement("ram:ApplicableTradePaymentDiscountTerms", strUrnStandard12))
                'BasisDateTime
                xmlNodeChild = curChildTrade2ChildTrade.AppendChild(objXMLOut.CreateElement("ram:BasisDateTime", strUrnStandard12))
                xmlNodeChild.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "udt:DateTimeString", Format(Skontojed.RechnungDatum, "yyyyMMdd")), "format", "102"))
                'BasisPeriodMeasure
                curChildTrade2ChildTrade.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:BasisPeriodMeasure", FormatBetrag(DateDiff(DateInterval.Day, Skontojed.RechnungDatum, Skontojed.SkontoZieldatum), 0)), "unitCode", "DAY"))
                ' The discount basis is kept to 4 decimal places, while the discount amount below
                ' is rounded to 2.
                curChildTrade2ChildTrade.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:BasisAmount", FormatBetrag(UtilDouble.SetNachkomma(Skontojed.SkontoBasisbetrag, 4), 4)), "currencyID", WKZ_ISO))
                curChildTrade2ChildTrade.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:CalculationPercent", FormatBetrag(Skontojed.SkontoSatz, 2)))
                curChildTrade2ChildTrade.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:ActualDiscountAmount", FormatBetrag(UtilDouble.SetNachkomma(Skontojed.SkontoBetrag, 2), 2)), "currencyID", WKZ_ISO))
                curChildTrade2ChildTrade = Nothing
                curChildTrade2 = Nothing
            Next
        End If

        ' The line total is the net before deduction. Tax basis, tax total and grand total all
        ' come from the amount after deduction, so the grand total is the amount actually billed.
        Dim curChildTradeTotals As Xml.XmlNode = curChildSettlement.AppendChild(objXMLOut.CreateElement("ram:SpecifiedTradeSettlementMonetarySummation", strUrnStandard12))
        'LineTotalAmount
        curChildTradeTotals.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:LineTotalAmount", FormatBetrag(UtilDouble.SetNachkomma(AuftragsbruttobetragGesamt.Netto, 2), 2)), "currencyID", WKZ_ISO))
        '89X    Zuschäge
        '7ZX    Nachlässe
        If ((AuftragStatus = TypAuftragStatus.StatusAbschlagRechnung AndAlso Me.AuftragDaten.OhneAB_Vorgänger) OrElse AuftragStatus = TypAuftragStatus.StatusSchlußRechnung) AndAlso Not AuftragsbruttobetragGesamt Is Nothing AndAlso AuftragsbruttobetragGesamt.Brutto <> 0 Then
            curChildTradeTotals.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:ChargeTotalAmount", FormatBetrag(0, 2)), "currencyID", WKZ_ISO))
            '7ZX    Nachlässe
            curChildTradeTotals.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:AllowanceTotalAmount", FormatBetrag(UtilDouble.SetNachkomma(AuftragsbruttobetragGesamt.Netto - TeilbetragLeistung.Netto, 2), 2)), "currencyID", WKZ_ISO))
        End If
        'TaxBasisTotalAmount
        curChildTradeTotals.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:TaxBasisTotalAmount", FormatBetrag(UtilDouble.SetNachkomma(TeilbetragLeistung.Netto, 2), 2)), "currencyID", WKZ_ISO))
        'TaxTotalAmount
        curChildTradeTotals.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:TaxTotalAmount", FormatBetrag(UtilDouble.SetNachkomma(TeilbetragLeistung.Brutto - TeilbetragLeistung.Netto, 2), 2)), "currencyID", WKZ_ISO))
        'GrandTotalAmount
        curChildTradeTotals.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(objXMLOut, "ram:GrandTotalAmount", FormatBetrag(UtilDouble.SetNachkomma(TeilbetragLeistung.Brutto, 2), 2)), "currencyID", WKZ_ISO))
        curChildTradeTotals = Nothing
        curChildSettlement = Nothing

        'ABBEZUG
        Dim dtLeistungsdatum As Date = New Date(1899, 12, 31)
        ' For a progress invoice the service date is read as text from the progress invoice record
        ' selected by SonstKey; CDate parses it using the current culture and throws if it cannot.
        ' For a final invoice the order's own service date is used when set.
        If AuftragStatus = TypAuftragStatus.StatusAbschlagRechnung Then
            Dim tblABRechnung As clsABRechnungModel = GetABRechnung(SonstKey)
            If tblABRechnung.Leistungsdatum <> "" Then
                dtLeistungsdatum = CDate(tblABRechnung.Leistungsdatum)
            End If
            tblABRechnung = Nothing
        ElseIf AuftragStatus = TypAuftragStatus.StatusSchlußRechnung Then
            If Me.Leistungsdatum.HasValue Then
                dtLeistungsdatum = Me.Leistungsdatum.Value
            End If
        End If
        'Leistungszeitraum
        AddToDocument(objXMLOut, SkontoBeträge, dtLeistungsdatum)

        ' Returns the temporary file name generated at the start; the XML is handed back only
        ' through objXMLOut.
        Return strZUGFeRD_TempDateiname

    End Function

    Public Property ZUGFeRD_Zeilenumbruchzeichen As String
        Get
            ' "nix" marks the cached line-break character as not yet loaded. The first read takes
            ' it from the order's extra data, otherwise from the default setting with a space as
            ' fallback, and keeps it in the field.
            If strZUGFeRD_Zeilenumbruchzeichen = "nix" Then
                Dim row As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow = Me.GetSonstDatenRow(0, "", evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.ZUGFeRD_CrLfZeichen)
                If Not row Is Nothing Then
                    strZUGFeRD_Zeilenumbruchzeichen = row.Wert
                Else
                    strZUGFeRD_Zeilenumbruchzeichen = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("AUFTR_ZUGFeRD_CrLf", " ")
                End If
            End If
            Return strZUGFeRD_Zeilenumbruchzeichen
        End Get
        Set(value As String)
            Dim row As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow = Me.GetSonstDatenRow(0, "", evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.ZUGFeRD_CrLfZeichen)
            ' An empty value is stored as a single space, so a stored row never holds an empty
            ' line-break character.
            If value = "" Then
                value = " "
            End If
            ' Updates the existing extra-data row in place, or creates one through SetSonstDaten
            ' when none exists.
            If Not row Is Nothing Then
                row.Wert = value
            Else
                Me.SetSonstDaten(0, "", evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.ZUGFeRD_CrLfZeichen, value)
            End If
        End Set
    End Property
    Public Overridable Property ZUGFeRD_Variante As Integer
        Get
            Dim row As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow = Me.GetSonstDatenRow(0, "", evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.ZUGFeRDVariante)
            ' Only a non-null numeric stored value is converted; otherwise Nothing is returned,
            ' which for an Integer means 0.
            If Not row Is Nothing AndAlso Not row.IsWertNull AndAlso IsNumeric(row.Wert) Then
                Return CInt(row.Wert)
            Else
                Return Nothing
            End If
        End Get
        Set(value As Integer)
            ' Stores the variant as text and then raises change notifications for every flag
            ' derived from it, so bound views re-read them.
            SetSonstDaten(0, "", evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.ZUGFeRDVariante, CStr(value))
            PropertyChanged("ZUGFeRD_Variante")
            PropertyChanged("XRechnungErzeugen")
            PropertyChanged(cXRechnung_LeitwegID_OK)
            PropertyChanged("ZUGFeRD2_1_Erzeugen")
            ' The XRechnung checks are re-announced when bit 8 is clear or the value is 17. For 5,
            ' 5 And 8 = 0 so they run; for 8 or 9 they are skipped.
            If (value And 8) = 0 OrElse value = 17 Then
                PruefeXRechnungDaten()
            End If
            Me.DoPropertyChanged_UpdateZUGFeRDWerte()
        End Set
    End Property
    Private Sub PruefeXRechnungDaten()
        PropertyChanged(cXRechnung_LeitwegID_OK)
        PropertyChanged("XRechnungMeldungen")
    End Sub

    Public ReadOnly Property ZUGFeRD_Dokumente As clsZUGFeRD_DateianhangCollection
        Get
            ' The attachment list is parsed from the stored string on first access and cached in
            ' the field. Without a stored value an empty collection owned by this order is
            ' created, so the property never returns Nothing.
            If objZUGFeRD_DateianhangCollection Is Nothing Then
                objRowZUGFeRD_Dokumente = Me.GetSonstDatenRow(0, "", evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.WeitereZUGFeRD_Dateien)
                If Not objRowZUGFeRD_Dokumente Is Nothing AndAlso Not objRowZUGFeRD_Dokumente.IsWertNull Then
                    objZUGFeRD_DateianhangCollection = GetDateilisteFromString(objRowZUGFeRD_Dokumente.Wert, CType(Me, IProjektRegieVorgang))
                End If
            End If
            If objZUGFeRD_DateianhangCollection Is Nothing Then
                objZUGFeRD_DateianhangCollection = New clsZUGFeRD_DateianhangCollection(Me)
            End If
            Return objZUGFeRD_DateianhangCollection
        End Get
    End Property
    Public Property ZUGFeRD2_1_Erzeugen As Boolean
        Get
            ' True for variants 5 and 9. Assigning any value sets the variant to 5.
            Return ZUGFeRD_Variante = 5 OrElse ZUGFeRD_Variante = 9
        End Get
        Set(value As Boolean)
            ZUGFeRD_Variante = 5
        End Set
    End Property
    Public ReadOnly Property ZUGFeRD_PDFErstellen As Boolean
        Get
            ' Bit 1 of the variant selects PDF creation, so 1, 5, 9 and 17 all create a PDF.
            Return (ZUGFeRD_Variante And 1) = 1
        End Get
    End Property
    Public Property XRechnungErzeugen As Boolean
        Get
            ' True when bit 8 is set or the variant is 17, which has bit 8 clear. Assigning any
            ' value sets the variant to 8.
            Return (ZUGFeRD_Variante And 8) = 8 OrElse ZUGFeRD_Variante = 17
        End Get
        Set(value As Boolean)
            ZUGFeRD_Variante = 8
        End Set
    End Property

    Public ReadOnly Property XRechnung_LeitwegID_OK As Boolean
        Get
            ' Passes whenever no XRechnung is to be produced; otherwise it requires
            ' LeitwegID_Fehler to be Nothing.
            Return Not Me.XRechnungErzeugen OrElse Me.LeitwegID_Fehler Is Nothing
        End Get
    End Property

    Public Property LeitwegID As String
        Get
            Dim row As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow = Me.GetSonstDatenRow(0, "", evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.LeitwegID)
            ' An order without a stored Leitweg-ID row reads as an empty string.
            If Not row Is Nothing Then
                Return row.Wert
            Else
                Return ""
            End If
        End Get
        Set(value As String)
            ' After the value is saved the dependent ZUGFeRD values are refreshed, the same step
            ' the variant setter ends with.
            Me.SetSonstDaten(0, "", evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.LeitwegID, value.ToString)
            Me.DoPropertyChanged_UpdateZUGFeRDWerte()
        End Set
    End Property

End Class
