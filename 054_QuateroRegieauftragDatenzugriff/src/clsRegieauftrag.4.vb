' Builds a ZUGFeRD 1.0 invoice XML file for one order state, or hands the work to
' CreateZUGFeRD2_1_XMLDatei when XRechnung or ZUGFeRD 2.1 output is switched on. A single
' XmlDocument is filled from the top down: the document context, the header with its notes, and
' the trade transaction with tax, payment terms and totals. Then comes one line item for each
' printable element of the collection returned by the class's default indexer. Package and
' hierarchy flags are carried from one loop pass to the next and decide which elements become
' lines. Option Compare Text makes all string comparisons here, such as the empty-string checks
' and the currency Select Case, case-insensitive.
Option Compare Text
Option Strict Off

Imports System.ComponentModel
Imports System.Xml
Imports Quatero.Adressen.Allgemein
Imports Quatero.Artikel.Daten
Imports Quatero.Basis
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Datentypen.clsZWS
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Interfaces
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Debitoren.Allgemein
Imports Quatero.ProjektRegieauftrag.Basis
Imports quatero.Druckengine.Interfaces
Imports Quatero.Regieauftrag.Datenzugriff.tblTmpRegieDrucktabelleTableAdapters
Imports Quatero.Regieauftrag.Datenzugriff.UtilityClass
Imports Quatero.evrovanRegieauftrag.Datenzugriff
Imports Quatero.Terminplaner.Allgemein
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.DatenBank
Imports Quatero.Basis.DatenBank.clsDatenbankZugriff
imports Quatero.Basis.Datentypen.UtilInteger
imports Quatero.Basis.Datentypen.UtilString
imports Quatero.Basis.Datentypen.UtilDouble



Partial Public Class clsRegieauftrag : Implements INotifyPropertyChanged, IProjektRegieVorgang, IZUGFeRDErzeugung, ICheckAufFremdUpdate,
        IZUGFeRD_DateianhangVerarbeitung

    ''' <summary>
    ''' Returns the name produced by CreateZUGFeRD_TempDateiname, although the XML itself is written
    ''' to VorgabeXMLDateiname; when saving throws, it returns an empty string instead. The 2.1 path
    ''' returns whatever CreateZUGFeRD2_1_XMLDatei returns.
    ''' </summary>
    Public Function CreateZUGFeRDBasicXMLDatei(AuftragStatus As Integer, SonstKey As String, Druckdatum As Date, Druckwährung As String, Brutto As Double, Netto As Double, MWSTSatz As Double, VorgabeXMLDateiname As String, FormNummer As Integer, VorlageNr As Integer, SkontoBeträge As List(Of clsSkontoTeilbetrag), PDFDateiname As String, UseTMPDruckTabelle As Boolean, Vortext As String, Zahltext As String, Schlußtext As String) As String
        Dim doc As New XmlDocument()
        Dim rootNode, currentNode, subNode As XmlNode
        ' Sign factor for the document. It multiplies the header tax CalculatedAmount, the header
        ' tax BasisAmount and each line's BilledQuantity, but not the monetary summation totals.
        Dim vorzeichen As Double = 1
        Dim zuschlagSumme, abschlagSumme As Double
        Dim hierarchieElement As clsKleinteilElementeEntity = Nothing
        Dim waehrungsCode As String
        ' Taken before the early return so the temp name exists on every path, though only the 1.0
        ' path uses it.
        Dim ergebnisDateiname As String = CreateZUGFeRD_TempDateiname()
        Dim nsRsm As String = "urn:ferd:CrossIndustryDocument:invoice:1p0"
        Dim nsRam As String = "urn:un:unece:uncefact:data:standard:ReusableAggregateBusinessInformationEntity:12"
        Dim nsUdt As String = "urn:un:unece:uncefact:data:standard:UnqualifiedDataType:15"
        Dim ansprechpartner As String
        ' The default indexer picks the element collection for this status and key. Every line
        ' item below comes from this collection, in its enumeration order.
        Dim elemente As clsKleinteilElementeCollection = Me(AuftragStatus, SonstKey)
        Dim isoEinheiten As New clsISOMengeneinheiten()
        Dim druckTabelle As tblTmpRegieDrucktabelle.TmpRegieDrucktabelleDataTable = Nothing

        ' The Boolean passed to the 2.1 builder depends on the variant. It is True for variant 8,
        ' True for variant 9 only when a PDF file name was given, and otherwise equal to
        ' XRechnungErzeugen. Vortext, Zahltext and Schlußtext are not forwarded.
        If XRechnungErzeugen OrElse ZUGFeRD2_1_Erzeugen Then
            Select Case ZUGFeRD_Variante
                Case 8
                    Return CreateZUGFeRD2_1_XMLDatei(AuftragStatus, SonstKey, Druckdatum, Druckwährung, Brutto, Netto, MWSTSatz, VorgabeXMLDateiname, FormNummer, VorlageNr, SkontoBeträge, True, PDFDateiname, UseTMPDruckTabelle)
                Case 9
                    Return CreateZUGFeRD2_1_XMLDatei(AuftragStatus, SonstKey, Druckdatum, Druckwährung, Brutto, Netto, MWSTSatz, VorgabeXMLDateiname, FormNummer, VorlageNr, SkontoBeträge, PDFDateiname <> "", PDFDateiname, UseTMPDruckTabelle)
                Case Else
                    Return CreateZUGFeRD2_1_XMLDatei(AuftragStatus, SonstKey, Druckdatum, Druckwährung, Brutto, Netto, MWSTSatz, VorgabeXMLDateiname, FormNummer, VorlageNr, SkontoBeträge, XRechnungErzeugen, PDFDateiname, UseTMPDruckTabelle)
            End Select
        End If

        ' Makes the elements report their amounts in the print currency, so the ZUGFeRD_* values
        ' read in the loop match Druckwährung.
        elemente.KalkulationInDruckwaehrung = True
        ' Example: with AuftragStatus 4, Brutto 119 and Netto 100, the header tax becomes -19.00
        ' on a basis of -100.00, while GrandTotalAmount still shows 119.00.
        If AuftragStatus = 4 Then vorzeichen = -1

        ' The contact note is VertretenDurch and ZuHaenden joined by CRLF. If only one of them is
        ' set, that one is used alone. If both are empty, the note content is an empty string.
        ansprechpartner = Adresse4.VertretenDurch
        If Adresse4.ZuHaenden <> "" Then
            If ansprechpartner <> "" Then
                ansprechpartner = ansprechpartner & vbCrLf & Adresse4.ZuHaenden
            Else
                ansprechpartner = Adresse4.ZuHaenden
            End If
        End If

        ' The prefixed root is created in the rsm namespace, and all three prefixes are also
        ' declared on it. Every later CreateElement call must pass the matching namespace URI for
        ' its prefix.
        rootNode = doc.CreateElement("rsm:CrossIndustryDocument", nsRsm)
        doc.AppendChild(rootNode)
        clsXMLObjectPropertyConnector.SetAttribute(rootNode, "xmlns:rsm", nsRsm)
        clsXMLObjectPropertyConnector.SetAttribute(rootNode, "xmlns:ram", nsRam)
        clsXMLObjectPropertyConnector.SetAttribute(rootNode, "xmlns:udt", nsUdt)

        currentNode = doc.CreateElement("rsm:SpecifiedExchangedDocumentContext", nsRsm)
        rootNode.AppendChild(currentNode)
        ' The test indicator comes before the guideline parameter inside the context, so this
        ' order must be kept when adding elements.
        If SetTestIndicator() Then currentNode.AppendChild(doc.CreateElement("ram:TestIndicator", nsRam)).AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "udt:Indicator", "true"))
        subNode = doc.CreateElement("ram:GuidelineSpecifiedDocumentContextParameter", nsRam)
        currentNode.AppendChild(subNode)
        ' The guideline ID names the extended profile of ZUGFeRD 1.0, whatever the method name
        ' says.
        subNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:ID", "urn:ferd:CrossIndustryDocument:invoice:1p0:extended"))

        currentNode = doc.CreateElement("rsm:HeaderExchangedDocument", nsRsm)
        rootNode.AppendChild(currentNode)
        ' The document ID is the extra key when one is given; otherwise it is the order number.
        If SonstKey = "" Then
            currentNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:ID", AuftragNr))
        Else
            currentNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:ID", SonstKey))
        End If
        currentNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:Name", GetAuftragStatusText(CType(AuftragStatus, TypAuftragStatus))))
        currentNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:TypeCode", "380"))
        ' IssueDateTime is appended empty and then fetched back as the last child to receive its
        ' date. This only works while nothing else is appended in between.
        currentNode.AppendChild(doc.CreateElement("ram:IssueDateTime", nsRam))
        subNode = clsXMLObjectPropertyConnector.CreateTextNode(doc, "udt:DateTimeString", Format(Druckdatum, "yyyyMMdd"))
        clsXMLObjectPropertyConnector.SetAttribute(subNode, "format", "102")
        currentNode.ChildNodes.Item(currentNode.ChildNodes.Count - 1).AppendChild(subNode)

        ' Each free text is converted from RTF to plain text and skipped when it is blank after
        ' trimming. Page-break and GiroCode markers are replaced by spaces, and trailing
        ' whitespace is removed, so each text becomes at most one IncludedNote.
        If Trim(RTF2ASCII(Vortext)) <> "" Then
            With currentNode.AppendChild(doc.CreateElement("ram:IncludedNote", nsRam))
                .AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:Content", RTrim(RTF2ASCII(Vortext).Replace(cSeitenvorschub, " ").Replace(cGiroCode, " "))))
            End With
        End If
        If Trim(RTF2ASCII(Zahltext)) <> "" Then
            With currentNode.AppendChild(doc.CreateElement("ram:IncludedNote", nsRam))
                .AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:Content", RTrim(RTF2ASCII(Zahltext).Replace(cSeitenvorschub, " ").Replace(cGiroCode, " "))))
            End With
        End If
        If Trim(RTF2ASCII(Schlußtext)) <> "" Then
            With currentNode.AppendChild(doc.CreateElement("ram:IncludedNote", nsRam))
                .AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:Content", RTrim(RTF2ASCII(Schlußtext).Replace(cSeitenvorschub, " ").Replace(cGiroCode, " "))))
            End With
        End If
        ' The contact note is always written, even when ansprechpartner is empty. It uses the same
        ' append-then-fetch-last-child pattern as IssueDateTime.
        currentNode.AppendChild(doc.CreateElement("ram:IncludedNote", nsRam))
        subNode = clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:Content", ansprechpartner)
        currentNode.ChildNodes.Item(currentNode.ChildNodes.Count - 1).AppendChild(subNode)

        ' currentNode stays on this transaction node through the With blocks below. It is captured
        ' later as positionenKnoten, so the line items become children of the transaction, after
        ' the settlement.
        currentNode = doc.CreateElement("rsm:SpecifiedSupplyChainTradeTransaction", nsRsm)
        rootNode.AppendChild(currentNode)
        ' The agreement element is added empty here. AddToDocument is handed the whole document
        ' afterwards.
        currentNode.AppendChild(doc.CreateElement("ram:ApplicableSupplyChainTradeAgreement", nsRam))

        With currentNode.AppendChild(doc.CreateElement("ram:ApplicableSupplyChainTradeDelivery", nsRam))
            ' The delivery event is written only for a real date after 1 Jan 1900, so an unset or
            ' placeholder date leaves the delivery element empty.
            If Leistungsdatum.HasValue AndAlso Leistungsdatum > #1/1/1900# Then
                With .AppendChild(doc.CreateElement("ram:ActualDeliverySupplyChainEvent", nsRam))
                    With .AppendChild(doc.CreateElement("ram:OccurrenceDateTime", nsRam))
                        subNode = clsXMLObjectPropertyConnector.CreateTextNode(doc, "udt:DateTimeString", Format(Leistungsdatum, "yyyyMMdd"))
                        clsXMLObjectPropertyConnector.SetAttribute(subNode, "format", "102")
                        .AppendChild(subNode)
                    End With
                End With
            End If
        End With

        With currentNode.AppendChild(doc.CreateElement("ram:ApplicableSupplyChainTradeSettlement", nsRam))
            ' Only the symbols € and $ are mapped to EUR and USD. Any other value, such as "CHF",
            ' is written unchanged as the currency code and as every currencyID attribute.
            Select Case Druckwährung
                Case "€"
                    waehrungsCode = "EUR"
                Case "$"
                    waehrungsCode = "USD"
                Case Else
                    waehrungsCode = Druckwährung
            End Select
            .AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:InvoiceCurrencyCode", waehrungsCode))

            With .AppendChild(doc.CreateElement("ram:ApplicableTradeTax", nsRam))
                ' The tax amount is Brutto minus Netto after SetNachkomma to 2, times the sign.
                ' Example: Brutto 119.00 and Netto 100.00 give 19.00, or -19.00 for status 4.
                .AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:CalculatedAmount", FormatBetrag(vorzeichen * (Brutto - Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(Netto, 2)), 2)), "currencyID", waehrungsCode))
                .AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:TypeCode", "VAT"))
                .AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:BasisAmount", FormatBetrag(Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(vorzeichen * Netto, 2), 2)), "currencyID", waehrungsCode))
                ' The header rate comes from the MWSTSatz parameter, while each line's rate
                ' further down comes from UST.
                .AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:ApplicablePercent", FormatBetrag(MWSTSatz, 2)))
            End With

            ' The billing period runs from Leistungsdatum to BisLeistungsdatum. The same two dates
            ' are repeated in every line's settlement below.
            If LeistungszeitraumDefiniert Then
                With .AppendChild(doc.CreateElement("ram:BillingSpecifiedPeriod", nsRam))
                    With .AppendChild(doc.CreateElement("ram:StartDateTime", nsRam))
                        .AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "udt:DateTimeString", Format(Leistungsdatum, "yyyyMMdd")), "format", "102"))
                    End With
                    With .AppendChild(doc.CreateElement("ram:EndDateTime", nsRam))
                        .AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "udt:DateTimeString", Format(BisLeistungsdatum, "yyyyMMdd")), "format", "102"))
                    End With
                End With
            End If

            ' Each skonto entry becomes its own SpecifiedTradePaymentTerms block. Nothing is
            ' written for a null or empty list.
            If SkontoBeträge IsNot Nothing AndAlso SkontoBeträge.Count > 0 Then
                For Each skonto As clsSkontoTeilbetrag In SkontoBeträge
                    With .AppendChild(doc.CreateElement("ram:SpecifiedTradePaymentTerms", nsRam))
                        ' A rate of 1 or more is read as a percentage, and a smaller one as a
                        ' fraction. So 3 is shown as 3 percent and 0.02 as 2 percent.
                        ' CalculationPercent further down always writes the rate as stored.
                        If skonto.SkontoSatz >= 1 Then
                            .AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:Description", "Skonto " & FormatBetrag(skonto.SkontoSatz, 2) & " Prozent"))
                        Else
                            .AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:Description", "Skonto " & FormatBetrag(skonto.SkontoSatz * 100, 2) & " Prozent"))
                        End If
                        subNode = .AppendChild(doc.CreateElement("ram:DueDateDateTime", nsRam))
                        ' The due date comes from CalcZahlungszielDatum on the print date, so it
                        ' is the same for every skonto entry.
                        subNode.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "udt:DateTimeString", Format(CalcZahlungszielDatum(Druckdatum), "yyyyMMdd")), "format", "102"))
                        With .AppendChild(doc.CreateElement("ram:ApplicableTradePaymentDiscountTerms", nsRam))
                            subNode = .AppendChild(doc.CreateElement("ram:BasisDateTime", nsRam))
                            subNode.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "udt:DateTimeString", Format(skonto.RechnungDatum, "yyyyMMdd")), "format", "102"))
                            ' The period is the day count from RechnungDatum to SkontoZieldatum.
                            ' Example: 1 March to 15 March gives 14, written with two decimals and
                            ' unit DAY.
                            .AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:BasisPeriodMeasure", FormatBetrag(DateDiff(DateInterval.Day, skonto.RechnungDatum, skonto.SkontoZieldatum), 2)), "unitCode", "DAY"))
                            ' The skonto basis keeps four decimals, while the discount amount just
                            ' below is reduced to two.
                            .AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:BasisAmount", FormatBetrag(Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(skonto.SkontoBasisbetrag, 4), 4)), "currencyID", waehrungsCode))
                            .AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:CalculationPercent", FormatBetrag(skonto.SkontoSatz, 2)))
                            .AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:ActualDiscountAmount", FormatBetrag(Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(skonto.SkontoBetrag, 2), 2)), "currencyID", waehrungsCode))
                        End With
                    End With
                Next
            End If

            ' LineTotalAmount and TaxBasisTotalAmount both come from Netto, TaxTotalAmount from
            ' Brutto minus Netto, and GrandTotalAmount from Brutto. None of these totals use the
            ' sign factor.
            With .AppendChild(doc.CreateElement("ram:SpecifiedTradeSettlementMonetarySummation", nsRam))
                .AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:LineTotalAmount", FormatBetrag(Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(Netto, 2), 2)), "currencyID", waehrungsCode))
                .AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:ChargeTotalAmount", FormatBetrag(Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(zuschlagSumme, 2), 2)), "currencyID", waehrungsCode))
                .AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:AllowanceTotalAmount", FormatBetrag(Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(abschlagSumme, 2), 2)), "currencyID", waehrungsCode))
                .AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:TaxBasisTotalAmount", FormatBetrag(Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(Netto, 2), 2)), "currencyID", waehrungsCode))
                .AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:TaxTotalAmount", FormatBetrag(Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(Brutto - Netto, 2), 2)), "currencyID", waehrungsCode))
                .AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:GrandTotalAmount", FormatBetrag(Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(Brutto, 2), 2)), "currencyID", waehrungsCode))
            End With
        End With

        ' AddToDocument receives the skonto list and the service date. The date 1 Jan 1900 is
        ' passed when no service date exists, which matches the cut-off used for the delivery
        ' event.
        If Leistungsdatum.HasValue Then
            AddToDocument(doc, SkontoBeträge, Leistungsdatum.Value)
        Else
            AddToDocument(doc, SkontoBeträge, #1/1/1900#)
        End If

        ' Line items are appended to this transaction node. currentNode is reset to it at the
        ' start of each line because the line code moves currentNode into child elements.
        Dim positionenKnoten As XmlNode = currentNode
        Dim positionKnoten, hilfsKnoten, produktKnoten As XmlNode
        Dim paketIgnorieren As Boolean = False
        Dim hierarchieIgnorieren As Boolean = False
        Dim paketOhneBerechnung As Boolean = False
        Dim masseinheiten As New clsZUGFeRD_Codelisten.Codeliste_Masseinheit()
        Dim aktuellesPaket As clsKleinteilElementeEntity = Nothing
        Dim gefunden As Boolean
        Dim druckZeile As tblTmpRegieDrucktabelle.TmpRegieDrucktabelleRow

        ' With the temp print table, only elements that have a row in that table for the current
        ' ProgID and order number are exported. The table is loaded once before the loop.
        If UseTMPDruckTabelle Then
            Using adapter As New TmpRegieDrucktabelleTableAdapter()
                druckTabelle = adapter.GetDataByProgID_VorgangNr(Quatero.Basis.App.Globals.ProgID, AuftragNr)
            End Using
        End If

        For Each element As clsKleinteilElementeEntity In elemente
            If UseTMPDruckTabelle Then
                druckZeile = Nothing
                gefunden = False
                ' This is a linear search over all rows for each element, matching LfdNr against
                ' LaufendeNummer. With n elements and m rows, that is up to n times m comparisons.
                For Each druckZeile In druckTabelle.Rows
                    If druckZeile.LfdNr = element.LaufendeNummer Then
                        gefunden = True
                        Exit For
                    End If
                Next
                ' After a For Each loop that finds nothing, the loop variable still holds the last
                ' row, so it is cleared explicitly.
                If Not gefunden Then druckZeile = Nothing
            Else
                gefunden = True
            End If

            If gefunden Then
                ' A package start opens a package that stays active until its package end. The
                ' package is skipped when its quantity is 0 or it is alternative, optional or
                ' ignored.
                If element.IsPaketAnfang Then
                    aktuellesPaket = element
                    If element.Stueck = 0 OrElse element.Alternativ OrElse element.Eventual OrElse element.Ignorieren Then
                        paketIgnorieren = True
                    ElseIf element.OhneBerechnung Then
                        paketOhneBerechnung = True
                    End If
                ElseIf element.IsHierarchiestufe Then
                    ' The hierarchy skip flag lasts until the next hierarchy element. It is not
                    ' reset by package ends.
                    hierarchieIgnorieren = element.Alternativ OrElse element.Eventual OrElse element.Ignorieren
                    hierarchieElement = element
                End If

                ' An element becomes a line only if its package and hierarchy are not skipped and
                ' it is not a subtotal. It must also be either a hierarchy element or a priced
                ' position with a nonzero quantity that is not alternative, optional or ignored.
                If Not paketIgnorieren AndAlso Not hierarchieIgnorieren AndAlso element.Zeilentyp <> Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme AndAlso (Not (element.Stueck = 0 OrElse Not element.IsPositionMitPreis() OrElse element.Alternativ OrElse element.Eventual OrElse element.Ignorieren) OrElse element.IsHierarchiestufe) Then
                    ' Package members are left out when the package is exported without single
                    ' items, but the package start itself is kept. This reads aktuellesPaket, so a
                    ' member must follow its package start.
                    If Not (element.IsPaketPos AndAlso aktuellesPaket.PaketOhneEinzelartikel AndAlso Not element.IsPaketAnfang) Then
                        currentNode = positionenKnoten
                        ' An exception while building a line is swallowed. Nodes already appended
                        ' for that line stay in the document, and the loop moves on to the next
                        ' element.
                        Try
                            positionKnoten = currentNode.AppendChild(doc.CreateElement("ram:IncludedSupplyChainTradeLineItem", nsRam))
                            positionKnoten.AppendChild(doc.CreateElement("ram:AssociatedDocumentLineDocument", nsRam))

                            currentNode = positionKnoten.AppendChild(doc.CreateElement("ram:SpecifiedSupplyChainTradeAgreement", nsRam))
                            ' AndAlso binds tighter than OrElse. So this branch covers unbilled
                            ' elements and members of an unbilled package.
                            If element.OhneBerechnung OrElse element.IsPaketPos AndAlso aktuellesPaket.OhneBerechnung Then
                                ' Unbilled lines keep their gross price but get a 100 percent
                                ' allowance with the reason text, and their net price is written
                                ' as zero.
                                With currentNode.AppendChild(doc.CreateElement("ram:GrossPriceProductTradePrice", nsRam))
                                    .AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:ChargeAmount", FormatBetrag(Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(element.ZUGFeRD_EP, 4), 4)), "currencyID", waehrungsCode))
                                    hilfsKnoten = .AppendChild(doc.CreateElement("ram:AppliedTradeAllowanceCharge", nsRam))
                                End With
                                hilfsKnoten.AppendChild(doc.CreateElement("ram:ChargeIndicator", nsRam)).AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "udt:Indicator", "false"))
                                hilfsKnoten.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:CalculationPercent", FormatBetrag(100, 2)))
                                clsXMLObjectPropertyConnector.SetAttribute(hilfsKnoten.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:BasisAmount", FormatBetrag(Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(element.ZUGFeRD_EPOhneProzentZuAbschlag, 4), 4))), "currencyID", waehrungsCode)
                                clsXMLObjectPropertyConnector.SetAttribute(hilfsKnoten.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:ActualAmount", FormatBetrag(Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(element.ZUGFeRD_EPOhneProzentZuAbschlag, 4), 4))), "currencyID", waehrungsCode)
                                hilfsKnoten.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:Reason", "ohne Verrechnung"))
                                With currentNode.AppendChild(doc.CreateElement("ram:NetPriceProductTradePrice", nsRam))
                                    .AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:ChargeAmount", FormatBetrag(0, 4)), "currencyID", waehrungsCode))
                                    ' Surcharge rows are priced per 100 with unit P1. Every other
                                    ' row is priced per 1 in the ISO unit for its quantity unit,
                                    ' with C62 passed as the third argument.
                                    If element.Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag Then
                                        .AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:BasisQuantity", "100.0000"), "unitCode", "P1"))
                                    Else
                                        .AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:BasisQuantity", "1.0000"), "unitCode", isoEinheiten.GetISOEinheit(element.MengenEinheit, clsISOMengeneinheiten.ZielSchnittstellen.ZUGFeRD, "C62").ISO_Einheit))
                                    End If
                                End With
                            ElseIf element.ZUGFeRD_ProzentZuAbschlag <> 0 AndAlso Not element.IsPaketEnde Then
                                With currentNode.AppendChild(doc.CreateElement("ram:GrossPriceProductTradePrice", nsRam))
                                    .AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:ChargeAmount", FormatBetrag(Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(element.ZUGFeRD_EP, 4), 4)), "currencyID", waehrungsCode))
                                    hilfsKnoten = .AppendChild(doc.CreateElement("ram:AppliedTradeAllowanceCharge", nsRam))
                                End With
                                ' The sign picks the indicator. For example, +10 gives
                                ' ChargeIndicator true (a surcharge), and -5 gives false (a
                                ' discount), written as CalculationPercent -5.00.
                                hilfsKnoten.AppendChild(doc.CreateElement("ram:ChargeIndicator", nsRam)).AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "udt:Indicator", CStr(IIf(element.ZUGFeRD_ProzentZuAbschlag > 0, "true", "false"))))
                                hilfsKnoten.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:CalculationPercent", FormatBetrag(element.ZUGFeRD_ProzentZuAbschlag, 2)))
                                clsXMLObjectPropertyConnector.SetAttribute(hilfsKnoten.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:BasisAmount", FormatBetrag(Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(element.ZUGFeRD_EPOhneProzentZuAbschlag, 4), 4))), "currencyID", waehrungsCode)
                                ' BasisAmount is the unit price without the percentage, and
                                ' ActualAmount is the percentage share of it. The net price is
                                ' ZUGFeRD_EP.
                                clsXMLObjectPropertyConnector.SetAttribute(hilfsKnoten.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:ActualAmount", FormatBetrag(Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(element.ZUGFeRD_EPProzentZuAbschlagAnteil, 4), 4))), "currencyID", waehrungsCode)
                                With currentNode.AppendChild(doc.CreateElement("ram:NetPriceProductTradePrice", nsRam))
                                    .AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:ChargeAmount", FormatBetrag(Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(element.ZUGFeRD_EP, 4), 4)), "currencyID", waehrungsCode))
                                    If element.Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag Then
                                        .AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:BasisQuantity", "100.0000"), "unitCode", "P1"))
                                    Else
                                        .AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:BasisQuantity", "1.0000"), "unitCode", isoEinheiten.GetISOEinheit(element.MengenEinheit, clsISOMengeneinheiten.ZielSchnittstellen.ZUGFeRD, "C62").ISO_Einheit))
                                    End If
                                End With
                            Else
                                ' Without any adjustment, gross and net price both carry
                                ' ZUGFeRD_EP. The price elements are created detached and attached
                                ' through ParentNode, because AppendChild returns the ChargeAmount
                                ' child rather than the price element.
                                If element.Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag Then
                                    hilfsKnoten = doc.CreateElement("ram:GrossPriceProductTradePrice", nsRam)
                                    hilfsKnoten = hilfsKnoten.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:ChargeAmount", FormatBetrag(Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(element.ZUGFeRD_EP, 4), 4)), "currencyID", waehrungsCode))
                                    currentNode.AppendChild(hilfsKnoten.ParentNode)
                                    hilfsKnoten.ParentNode.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:BasisQuantity", "100.0000"), "unitCode", "P1"))
                                    hilfsKnoten = doc.CreateElement("ram:NetPriceProductTradePrice", nsRam)
                                    hilfsKnoten = hilfsKnoten.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:ChargeAmount", FormatBetrag(Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(element.ZUGFeRD_EP, 4), 4)), "currencyID", waehrungsCode))
                                    currentNode.AppendChild(hilfsKnoten.ParentNode)
                                    hilfsKnoten.ParentNode.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:BasisQuantity", "100.0000"), "unitCode", "P1"))
                                Else
                                    hilfsKnoten = doc.CreateElement("ram:GrossPriceProductTradePrice", nsRam)
                                    hilfsKnoten = hilfsKnoten.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:ChargeAmount", FormatBetrag(Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(element.ZUGFeRD_EP, 4), 4)), "currencyID", waehrungsCode))
                                    currentNode.AppendChild(hilfsKnoten.ParentNode)
                                    hilfsKnoten.ParentNode.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:BasisQuantity", "1.0000"), "unitCode", isoEinheiten.GetISOEinheit(element.MengenEinheit, clsISOMengeneinheiten.ZielSchnittstellen.ZUGFeRD, "C62").ISO_Einheit))
                                    hilfsKnoten = doc.CreateElement("ram:NetPriceProductTradePrice", nsRam)
                                    hilfsKnoten = hilfsKnoten.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:ChargeAmount", FormatBetrag(Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(element.ZUGFeRD_EP, 4), 4)), "currencyID", waehrungsCode))
                                    ' Here the net price gets its BasisQuantity before it is
                                    ' attached. The resulting element order is the same, because
                                    ' the gross price was attached first.
                                    hilfsKnoten.ParentNode.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:BasisQuantity", "1.0000"), "unitCode", isoEinheiten.GetISOEinheit(element.MengenEinheit, clsISOMengeneinheiten.ZielSchnittstellen.ZUGFeRD, "C62").ISO_Einheit))
                                    currentNode.AppendChild(hilfsKnoten.ParentNode)
                                End If
                            End If

                            ' The billed quantity carries the sign factor. Surcharge rows use the
                            ' unit code mapped from "%", and other rows use their Einheit, or
                            ' "stk" when it is empty.
                            currentNode = positionKnoten.AppendChild(doc.CreateElement("ram:SpecifiedSupplyChainTradeDelivery", nsRam))
                            If element.Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag Then
                                clsXMLObjectPropertyConnector.SetAttribute(currentNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:BilledQuantity", FormatBetrag(vorzeichen * element.ZUGFeRD_Menge, 4))), "unitCode", masseinheiten.GetZUGFeRDMasseinheit("%"))
                            Else
                                clsXMLObjectPropertyConnector.SetAttribute(currentNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:BilledQuantity", FormatBetrag(vorzeichen * element.ZUGFeRD_Menge, 4))), "unitCode", masseinheiten.GetZUGFeRDMasseinheit(UtilString.NZ(element.Einheit, "stk")))
                            End If

                            currentNode = positionKnoten.AppendChild(doc.CreateElement("ram:SpecifiedSupplyChainTradeSettlement", nsRam))
                            hilfsKnoten = currentNode.AppendChild(doc.CreateElement("ram:ApplicableTradeTax", nsRam))
                            hilfsKnoten.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:TypeCode", "VAT"))
                            ' The tax category is chosen in order. RechnungParagraph13 gives AE
                            ' with UST, an invoice without VAT gives IC with 0, and anything else
                            ' gives S with UST.
                            If RechnungParagraph13() Then
                                hilfsKnoten.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:CategoryCode", "AE"))
                                hilfsKnoten.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:ApplicablePercent", FormatBetrag(UST, 2)))
                            ElseIf RechnungOhneMehrwertsteuer Then
                                hilfsKnoten.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:CategoryCode", "IC"))
                                hilfsKnoten.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:ApplicablePercent", FormatBetrag(0, 2)))
                            Else
                                hilfsKnoten.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:CategoryCode", "S"))
                                hilfsKnoten.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:ApplicablePercent", FormatBetrag(UST, 2)))
                            End If

                            If LeistungszeitraumDefiniert Then
                                With currentNode.AppendChild(doc.CreateElement("ram:BillingSpecifiedPeriod", nsRam))
                                    With .AppendChild(doc.CreateElement("ram:StartDateTime", nsRam))
                                        .AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "udt:DateTimeString", Format(Leistungsdatum, "yyyyMMdd")), "format", "102"))
                                    End With
                                    With .AppendChild(doc.CreateElement("ram:EndDateTime", nsRam))
                                        .AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(doc, "udt:DateTimeString", Format(BisLeistungsdatum, "yyyyMMdd")), "format", "102"))
                                    End With
                                End With
                            End If

                            hilfsKnoten = currentNode.AppendChild(doc.CreateElement("ram:SpecifiedTradeSettlementMonetarySummation", nsRam))
                            ' The package total appears only on the package start line. Members
                            ' and the package end show 0, so the package amount is counted once
                            ' across its lines.
                            If element.IsPaketAnfang Then
                                clsXMLObjectPropertyConnector.SetAttribute(hilfsKnoten.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:LineTotalAmount", FormatBetrag(element.PaketGP, 2))), "currencyID", waehrungsCode)
                            ElseIf element.IsPaketEnde OrElse element.IsPaketPos Then
                                clsXMLObjectPropertyConnector.SetAttribute(hilfsKnoten.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:LineTotalAmount", FormatBetrag(0, 2))), "currencyID", waehrungsCode)
                            Else
                                clsXMLObjectPropertyConnector.SetAttribute(hilfsKnoten.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:LineTotalAmount", FormatBetrag(element.ZUGFeRD_GP, 2))), "currencyID", waehrungsCode)
                            End If

                            produktKnoten = positionKnoten.AppendChild(doc.CreateElement("ram:SpecifiedTradeProduct", nsRam))
                            ' A GTIN from the heating label is written as GlobalID with scheme
                            ' 0088. The seller's ID is written only when the order number is not
                            ' blank.
                            If element.Heatinglabel.GTIN <> "" Then clsXMLObjectPropertyConnector.SetAttribute(produktKnoten.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:GlobalID", element.Heatinglabel.GTIN)), "schemeID", "0088")
                            If element.BestellNummer.Trim() <> "" Then produktKnoten.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:SellerAssignedID", element.BestellNummer))
                            ' The name is always written, so every exported line ends with a
                            ' product element.
                            produktKnoten.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(doc, "ram:Name", element.ZUGFeRD_Bezeichnung))
                        Catch ex As Exception
                        End Try
                    End If
                End If

                ' Package flags are reset after the package end has been handled. This means the
                ' end row itself is still skipped when its package was skipped.
                If element.IsPaketEnde Then
                    paketOhneBerechnung = False
                    paketIgnorieren = False
                    aktuellesPaket = Nothing
                End If
            End If
        Next

        ' Any save error is caught and reported only through the empty return value.
        Try
            doc.Save(VorgabeXMLDateiname)
            doc = Nothing
        Catch ex As Exception
            ergebnisDateiname = ""
        End Try

        ' On success this is the temp name created at the start, not the path given in
        ' VorgabeXMLDateiname.
        Return ergebnisDateiname
    End Function

End Class
