''' <summary>
''' Holds the fixed lookup tables and names used to read and write ZUGFeRD invoice XML: element and
''' attribute names, two unit-of-measure lists, a package-type list, a country list and namespace
''' URIs. Each table class fills a private Collection of clsCodeElement rows in its constructor and
''' then searches it front to back, so row order decides which code wins when a spelling fits
''' several rows. The unit and country lookups turn a local spelling into a standard code by finding
''' ";" + value + ";" in a row's synonym list or by comparing the code itself. When nothing matches
''' they return a fixed default instead of failing. The reverse unit lookup gives back the first
''' listed synonym, or the description when a row has none.
''' </summary>
Public Class clsZUGFeRD_Codelisten
    ''' <summary>
    ''' Qualified names of the invoice elements, each with the prefix it carries in the XML (rsm,
    ''' ram, udt or qdt), so lookups by tag name only find nodes whose document uses these same
    ''' prefixes. The few entries without a prefix are attribute names, not elements.
    ''' </summary>
    Class XMLNodeNamen
        Public Const cramActualAmount As String = "ram:ActualAmount"
        Public Const cramAdditionalReferencedDocument As String = "ram:AdditionalReferencedDocument"
        Public Const cramBasisAmount As String = "ram:BasisAmount"
        Public Const cramBasisQuantity As String = "ram:BasisQuantity"
        Public Const cramBillingSpecifiedPeriod As String = "ram:BillingSpecifiedPeriod"
        Public Const cramChargeAmount As String = "ram:ChargeAmount"
        Public Const cramCalculatedAmount As String = "ram:CalculatedAmount"
        Public Const cramActualDiscountAmount As String = "ram:ActualDiscountAmount"
        Public Const cramLineTotalBasisAmount As String = "ram:LineTotalBasisAmount"
        Public Const cramAllowanceChargeBasisAmount As String = "ram:AllowanceChargeBasisAmount"
        Public Const cramExemptionReasonCode As String = "ram:ExemptionReasonCode"
        Public Const cramDescription As String = "ram:Description"
        Public Const cramTypeCode As String = "ram:TypeCode"
        ''' <summary>
        ''' Has no prefix because currencyID is an attribute on amount elements, not a child
        ''' element, so it is read and written with the attribute API.
        ''' </summary>
        Public Const cCurrencyID As String = "currencyID"
        Public Const cramCategoryCode As String = "ram:CategoryCode"
        Public Const cramContent As String = "ram:Content"
        Public Const cramApplicablePercent As String = "ram:ApplicablePercent"
        Public Const cramGrossPriceProductTradePrice As String = "ram:GrossPriceProductTradePrice"
        Public Const cramNetPriceProductTradePrice As String = "ram:NetPriceProductTradePrice"
        Public Const cramSpecifiedLineTradeDelivery As String = "ram:SpecifiedLineTradeDelivery"
        Public Const cramBilledQuantity As String = "ram:BilledQuantity"
        Public Const cramLineTotalAmount As String = "ram:LineTotalAmount"
        Public Const cramChargeTotalAmount As String = "ram:ChargeTotalAmount"
        Public Const cramAllowanceTotalAmount As String = "ram:AllowanceTotalAmount"
        ''' <summary>
        ''' Attribute on quantity elements such as BilledQuantity; its value is a code produced by
        ''' GetZUGFeRDMasseinheit in the unit-list classes below.
        ''' </summary>
        Public Const cunitCode As String = "unitCode"
        Public Const cramCalculationPercent As String = "ram:CalculationPercent"
        Public Const cramChargeIndicator As String = "ram:ChargeIndicator"
        Public Const cramStartDateTime As String = "ram:StartDateTime"
        Public Const cramEndDateTime As String = "ram:EndDateTime"
        Public Const crsmSupplyChainTradeTransaction As String = "rsm:SupplyChainTradeTransaction"
        Public Const cramIncludedSupplyChainTradeLineItem As String = "ram:IncludedSupplyChainTradeLineItem"
        Public Const cramApplicableHeaderTradeDelivery As String = "ram:ApplicableHeaderTradeDelivery"
        Public Const cramApplicableHeaderTradeAgreement As String = "ram:ApplicableHeaderTradeAgreement"
        Public Const cramApplicableHeaderTradeSettlement As String = "ram:ApplicableHeaderTradeSettlement"
        Public Const cramAttachmentBinaryObject As String = "ram:AttachmentBinaryObject"
        Public Const cramPostalTradeAddress As String = "ram:PostalTradeAddress"
        Public Const cramSpecifiedTaxRegistration As String = "ram:SpecifiedTaxRegistration"
        Public Const cramSellerTradeParty As String = "ram:SellerTradeParty"
        Public Const cramBuyerTradeParty As String = "ram:BuyerTradeParty"
        ''' <summary>
        ''' This and the next constant share the local name DateTimeString and differ only in
        ''' prefix, so the caller must choose the one whose namespace the parent element's schema
        ''' uses; the wrong prefix yields no match on lookup.
        ''' </summary>
        Public Const cudtDateTimeString As String = "udt:DateTimeString"
        Public Const cqdtDateTimeString As String = "qdt:DateTimeString"
        Public Const cudtIndicator As String = "udt:Indicator"
        Public Const cramTestIndicator As String = "ram:TestIndicator"
        Public Const cramShipToTradeParty As String = "ram:ShipToTradeParty"
        Public Const cramRateApplicablePercent As String = "ram:RateApplicablePercent"
        Public Const cramReason As String = "ram:Reason"
        Public Const cramID As String = "ram:ID"
        Public Const cramName As String = "ram:Name"
        ''' <summary>
        ''' Attribute that goes with the DateTimeString elements above.
        ''' </summary>
        Public Const cformat As String = "format"
        Public Const cramTaxBasisTotalAmount As String = "ram:TaxBasisTotalAmount"
        Public Const cramTaxTotalAmount As String = "ram:TaxTotalAmount"
        Public Const cramDuePayableAmount As String = "ram:DuePayableAmount"
        Public Const cramGrandTotalAmount As String = "ram:GrandTotalAmount"
        Public Const crsmCrossIndustryInvoice As String = "rsm:CrossIndustryInvoice"
        Public Const cramGuidelineSpecifiedDocumentContextParameter As String = "ram:GuidelineSpecifiedDocumentContextParameter"
        Public Const cramBuyerReference As String = "ram:BuyerReference"
        Public Const cramActualDeliverySupplyChainEvent As String = "ram:ActualDeliverySupplyChainEvent"
        Public Const cramInvoiceCurrencyCode As String = "ram:InvoiceCurrencyCode"
        Public Const cramApplicableTradeTax As String = "ram:ApplicableTradeTax"
        Public Const cramSpecifiedTradeAllowanceCharge As String = "ram:SpecifiedTradeAllowanceCharge"
        Public Const cramSpecifiedTradePaymentTerms As String = "ram:SpecifiedTradePaymentTerms"
        Public Const cramSpecifiedTradeSettlementHeaderMonetarySummation As String = "ram:SpecifiedTradeSettlementHeaderMonetarySummation"
        Public Const cramSpecifiedLineTradeSettlement As String = "ram:SpecifiedLineTradeSettlement"
        Public Const cramSpecifiedLineTradeAgreement As String = "ram:SpecifiedLineTradeAgreement"
        Public Const cramCategoryTradeTax As String = "ram:CategoryTradeTax"
        Public Const cramDueDateDateTime As String = "ram:DueDateDateTime"
        Public Const cramApplicableTradePaymentDiscountTerms As String = "ram:ApplicableTradePaymentDiscountTerms"
        Public Const cramBuyerOrderReferencedDocument As String = "ram:BuyerOrderReferencedDocument"
        Public Const cramFormattedIssueDateTime As String = "ram:FormattedIssueDateTime"
        Public Const cramIssuerAssignedID As String = "ram:IssuerAssignedID"
        Public Const cramIssueDateTime As String = "ram:IssueDateTime"
        Public Const crsmExchangedDocument As String = "rsm:ExchangedDocument"
        Public Const crsmExchangedDocumentContext As String = "rsm:ExchangedDocumentContext"
        Public Const cramTelephoneUniversalCommunication As String = "ram:TelephoneUniversalCommunication"
        Public Const cramEmailURIUniversalCommunication As String = "ram:EmailURIUniversalCommunication"
        Public Const cramDefinedTradeContact As String = "ram:DefinedTradeContact"
        Public Const cramPersonName As String = "ram:PersonName"
        Public Const cramCompleteNumber As String = "ram:CompleteNumber"
        Public Const cramURIID As String = "ram:URIID"
        Public Const cramSpecifiedTradeSettlementLineMonetarySummation As String = "ram:SpecifiedTradeSettlementLineMonetarySummation"
        Public Const crsmSpecifiedExchangedDocumentContext As String = "rsm:SpecifiedExchangedDocumentContext"
        Public Const cramIncludedNote As String = "ram:IncludedNote"
        Public Const cramAssociatedDocumentLineDocument As String = "ram:AssociatedDocumentLineDocument"
        Public Const cramLineID As String = "ram:LineID"
        Public Const cramSpecifiedTradeProduct As String = "ram:SpecifiedTradeProduct"
        Public Const cramCustomerOrderReferencedDocument As String = "ram:CustomerOrderReferencedDocument"
        Public Const cramInvoiceReferencedDocument As String = "ram:InvoiceReferencedDocument"
        Public Const cramTotalPrepaidAmount As String = "ram:TotalPrepaidAmount"
        Public Const cramInformation As String = "ram:Information"
        Public Const cramSpecifiedTradeSettlementPaymentMeans As String = "ram:SpecifiedTradeSettlementPaymentMeans"
        Public Const cramPayeePartyCreditorFinancialAccount As String = "ram:PayeePartyCreditorFinancialAccount"
        Public Const cramIBANID As String = "ram:IBANID"
        Public Const cramAccountName As String = "ram:AccountName"
        Public Const cramPayeeSpecifiedCreditorFinancialInstitution As String = "ram:PayeeSpecifiedCreditorFinancialInstitution"
        Public Const cramBICID As String = "ram:BICID"
        Public Const cramOccurrenceDateTime As String = "ram:OccurrenceDateTime"
        Public Const cramSellerAssignedID As String = "ram:SellerAssignedID"
        Public Const cramGlobalID As String = "ram:GlobalID"
    End Class

    ''' <summary>
    ''' One code-list row: the standard code, a German description, and local spellings in
    ''' EvrovanSynonyme. EvrovanSynonyme is a ";"-wrapped list such as ";Std;Std.;". Searching for ";" +
    ''' value + ";" then matches only whole entries, and ";;" means the row has no synonyms.
    ''' </summary>
    Public Class clsCodeElement

#Region "Properties"

        ''' <summary>
        ''' The standard code that is written into the XML; GetZUGFeRDMasseinheit and
        ''' GetZUGFeRDLaendercode return this value.
        ''' </summary>
        Public Property Code As String
        ''' <summary>
        ''' The lookups search this string with InStr, so it must begin and end with ";" for the
        ''' first and last entries to match.
        ''' </summary>
        Public Property EvrovanSynonyme As String
        Public Property Beschreibung As String

#End Region

        ''' <summary>
        ''' The arguments come in the order code, description, synonyms, which differs from the
        ''' order of the properties above; every row in this file passes them in this order.
        ''' </summary>
        Public Sub New(Code As String, ABeschreibung As String, AEvrovanSynonyme As String)
            ' Me is required because the parameter Code hides the property of the same name;
            ' without it the parameter would just be assigned to itself.
            Me.Code = Code
            Me.Beschreibung = ABeschreibung
            Me.EvrovanSynonyme = AEvrovanSynonyme
        End Sub

    End Class


    ''' <summary>
    ''' Maps local unit spellings to unit codes and back, using the first unit list with C62 as its
    ''' default code.
    ''' </summary>
    Public Class Codeliste_Masseinheit

        ''' <summary>
        ''' A 1-based VB Collection of clsCodeElement that is filled only in the constructor; its
        ''' insertion order is the search order of both lookups.
        ''' </summary>
        Dim objCol As Collection

        ''' <summary>
        ''' Walks the rows in order and returns the first code whose synonym list holds the input as
        ''' a whole entry (case-insensitive through CompareMethod.Text) or whose code equals it
        ''' case-insensitively. For example "std." matches ";Std;Std.;" and gives "HUR", and "m"
        ''' matches no row before MTR's ";m;" and gives "MTR". An empty input builds ";;", which
        ''' first fits the DAY row, so it returns "DAY", not the default.
        ''' </summary>
        Function GetZUGFeRDMasseinheit(Masseinheit As String) As String
            For Each objCE As clsCodeElement In objCol
                ' The synonym test comes first, and OrElse skips the code comparison once it
                ' succeeds.
                If InStr(objCE.EvrovanSynonyme, ";" + Masseinheit + ";", CompareMethod.Text) > 0 OrElse objCE.Code.ToUpper = Masseinheit.ToUpper Then
                    Return objCE.Code
                End If
            Next
            ' Default for an unmatched spelling; the shown table describes C62 as "Eins (Stück)".
            Return "C62"
        End Function


        ''' <summary>
        ''' Reverse lookup from code to a display unit. The result need not equal the spelling that
        ''' produced the code: "Std." maps to "HUR", and "HUR" maps back to "Std".
        ''' </summary>
        Function GetMasseinheit(ZUGFeRDCode As String) As String

            If ZUGFeRDCode IsNot Nothing Then
                ' Every code in the table is upper case, so after this step "hur" finds the HUR
                ' row even though the comparison below is case-sensitive.
                ZUGFeRDCode = ZUGFeRDCode.ToUpper

                For Each objCE As clsCodeElement In objCol
                    If objCE.Code IsNot Nothing AndAlso objCE.Code = ZUGFeRDCode Then
                        If objCE.EvrovanSynonyme IsNot Nothing Then
                            ' Splitting a wrapped list yields empty pieces at both ends; for
                            ' ";Std;Std.;" the pieces are "", "Std", "Std.", "", and the loop
                            ' below skips the blank ones.
                            Dim EvrovanSynonyme() As String = objCE.EvrovanSynonyme.Split(";"c)
                            If EvrovanSynonyme IsNot Nothing Then
                                For Each Item In EvrovanSynonyme
                                    If Not String.IsNullOrWhiteSpace(Item) Then
                                        Return Item
                                    End If
                                Next
                            End If
                        End If
                        ' Reached when the row's synonym list has no non-blank entry or is
                        ' Nothing; for DAY (";;") the result is "Tag(e)".
                        Return objCE.Beschreibung
                    End If
                Next
            End If

            ' Returned both for a Nothing code and for a code that is not in the table.
            Return "Stk."
        End Function


        ''' <summary>
        ''' The rows are added in a fixed order that the lookups rely on, because the first match
        ''' wins.
        ''' </summary>
        Public Sub New()

            objCol = New Collection
            ' First row, so the Stk spellings and the code C62 are tested before all other rows;
            ' the Text comparison also lets "STK" match.
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("C62", "Eins (Stück) ", ";Stk.;Stk;stck;"))
            ' A ";;" row can be found through its code only, apart from the empty-input case
            ' described at GetZUGFeRDMasseinheit.
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("DAY", "Tag(e)", ";;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("HAR", "Hektar", ";ha;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("HUR", "Stunde", ";Std;Std.;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("KGM", "Kilogramm", ";kg;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("KTM", "Kilometer", ";km;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("KWH", "Kilowattstunde", ";kWh;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("LS", "Pauschale", ";pausch.;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("LTR", "Liter", ";l;ltr;ltr.;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("MIN", "Minute", ";min;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("MMK", "Quadratmillimeter", ";mm2;mm²;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("MMT", "Millimeter", ";mm;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("MTK", "Quadratmeter", ";m2;m²;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("MTQ", "Kubikmeter", ";m3;m³;"))
            ' ";m;" matches only the whole entry "m", so "mm", "m2" and "min" resolve to their own
            ' rows and not to MTR.
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("MTR", "Meter", ";m;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("NAR", "Anzahl Artikel", ";Anz;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("NPR", "Anzahl Paare", ";Pr.;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("P1", "Prozent", ";%;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("SET", "Set", ";set;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("TNE", "Tonne", ";t;to;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("WEE", "Woche(n)", ";;"))

        End Sub

    End Class

    ''' <summary>
    ''' Works like Codeliste_Masseinheit but with its own table and H87 as the default code. Its
    ''' rows differ: H87 takes the place of C62 and also accepts "ST", an XBR row is added,
    ''' kilometre uses KMT, and there is no HAR or NPR row.
    ''' </summary>
    Public Class Codeliste_Masseinheit_ZUGFeRD_2_1

        Dim objCol As Collection

        ''' <summary>
        ''' Same matching rules as the first list; "st" matches the ";ST;" entry of H87
        ''' case-insensitively, and "stg" matches only the XBR row because the search covers whole
        ''' entries.
        ''' </summary>
        Function GetZUGFeRDMasseinheit(Masseinheit As String) As String
            For Each objCE As clsCodeElement In objCol
                If InStr(objCE.EvrovanSynonyme, ";" + Masseinheit + ";", CompareMethod.Text) > 0 OrElse objCE.Code.ToUpper = Masseinheit.ToUpper Then
                    Return objCE.Code
                End If
            Next
            ' Default for spellings that match no row in this list.
            Return "H87"
        End Function


        ''' <summary>
        ''' Same reverse mapping as in the first list; for example "h87" becomes "H87", which maps
        ''' to "Stk.", the first synonym of that row.
        ''' </summary>
        Function GetMasseinheit(ZUGFeRDCode As String) As String

            If ZUGFeRDCode IsNot Nothing Then
                ZUGFeRDCode = ZUGFeRDCode.ToUpper

                For Each objCE As clsCodeElement In objCol
                    If objCE.Code IsNot Nothing AndAlso objCE.Code = ZUGFeRDCode Then
                        If objCE.EvrovanSynonyme IsNot Nothing Then
                            Dim EvrovanSynonyme() As String = objCE.EvrovanSynonyme.Split(";"c)
                            If EvrovanSynonyme IsNot Nothing Then
                                For Each Item In EvrovanSynonyme
                                    If Not String.IsNullOrWhiteSpace(Item) Then
                                        Return Item
                                    End If
                                Next
                            End If
                        End If
                        Return objCE.Beschreibung
                    End If
                Next
            End If

            ' Returned both for a Nothing code and for a code that is not in this table.
            Return "Stk."
        End Function


        Public Sub New()

            objCol = New Collection
            ' First row, so its spellings take priority; "ST" is accepted here but not in the
            ' first list.
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("H87", "Eins (Stück) ", ";Stk.;Stk;stck;ST;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("XBR", "Stange", ";STG;STG.;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("DAY", "Tag(e)", ";;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("HUR", "Stunde", ";Std;Std.;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("KGM", "Kilogramm", ";kg;"))
            ' This list uses KMT for kilometre, so "km" maps to a different code than in
            ' Codeliste_Masseinheit.
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("KMT", "Kilometer", ";km;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("KWH", "Kilowattstunde", ";kWh;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("LS", "Pauschale", ";pausch.;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("LTR", "Liter", ";l;ltr;ltr.;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("MIN", "Minute", ";min;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("MMK", "Quadratmillimeter", ";mm2;mm²;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("MMT", "Millimeter", ";mm;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("MTK", "Quadratmeter", ";m2;m²;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("MTQ", "Kubikmeter", ";m3;m³;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("MTR", "Meter", ";m;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("NAR", "Anzahl Artikel", ";Anz;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("P1", "Prozent", ";%;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("SET", "Set", ";set;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("TNE", "Tonne", ";t;to;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("WEE", "Woche(n)", ";;"))

        End Sub

    End Class

    ''' <summary>
    ''' Table of package-type codes with German descriptions; the class declares only its
    ''' constructor, which fills the private collection.
    ''' </summary>
    Public Class Codeliste_UNCL7065

        Dim objCol As Collection

        Public Sub New()

            objCol = New Collection
            ' The only row in this table with a synonym; all the others carry ";;" and are
            ' described by code and description alone.
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("BA", "Tonne", ";t;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("BC", "Getränkekiste", ";;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("BG", "Tüte, Beutel", ";;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("BO", "Flasche", ";;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("CS", "Schachtel", ";;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("CT", "Karton", ";;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("CX", "Dose", ";;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("NE", "Unverpackt oder ausgepackt", ";;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("PX", "Palette", ";;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("RO", "Rolle", ";;"))
            objCol.Add(New clsZUGFeRD_Codelisten.clsCodeElement("SA", "Sack", ";;"))

        End Sub

    End Class


    ''' <summary>
    ''' Country codes held in order of their German names. Lookups go by code or synonym and are
    ''' case-sensitive, and Items hands out the sorted collection.
    ''' </summary>
    Public Class Laendercodes_ISO3166_1_alpha_2

        ''' <summary>
        ''' Kept sorted by Beschreibung through AddToCol, so iteration order, and with it which row
        ''' a lookup hits first, is alphabetical by name and not the order of the constructor calls.
        ''' </summary>
        Dim objCol As Collection

        ''' <summary>
        ''' Returns the code of the first row, in name order, whose synonyms hold LKZ as a whole
        ''' entry or whose code equals LKZ; for example "D" and "DEU" give "DE", and "I" gives "IT".
        ''' CompareMethod.Binary and the plain "=" make the test case-sensitive, so "d" matches
        ''' nothing and reaches the fallback below.
        ''' </summary>
        Function GetZUGFeRDLaendercode(LKZ As String) As String

            For Each objCE As clsCodeElement In objCol
                ' An empty LKZ builds ";;", which fits the first row in name order that has no
                ' synonyms, so it returns that row's code and not "DE".
                If InStr(objCE.EvrovanSynonyme, ";" + LKZ + ";", CompareMethod.Binary) > 0 OrElse objCE.Code = LKZ Then
                    Return objCE.Code
                End If
            Next

            ' Falls LKZ gar nicht in der Codeliste steht, DE zurückliefern.
            Return "DE"
        End Function

        ''' <summary>
        ''' Applies exactly the same test as GetZUGFeRDLaendercode but reports whether a row
        ''' matched. GetZUGFeRDLaendercode cannot show that, because it returns "DE" both for a
        ''' match and for no match.
        ''' </summary>
        Function GueltigesLKZ(LKZ As String) As Boolean

            For Each objCE As clsCodeElement In objCol
                If InStr(objCE.EvrovanSynonyme, ";" + LKZ + ";", CompareMethod.Binary) > 0 OrElse objCE.Code = LKZ Then
                    Return True
                End If
            Next

            ' Also False for lower-case codes such as "de", because both comparisons are
            ' case-sensitive.
            Return False
        End Function

        ''' <summary>
        ''' Returns the internal collection itself, sorted by description, so any change a caller
        ''' makes to it also changes what both lookups see.
        ''' </summary>
        ReadOnly Property Items As Collection
            Get
                Return objCol
            End Get
        End Property

        ''' <summary>
        ''' Insertion sort into a 1-based Collection: E is placed before the first element whose
        ''' description is strictly greater, or appended if there is none. For example, with
        ''' Argentinien and Schweiz present, Belgien goes in before Schweiz at position 2. Because
        ''' the test is strictly greater, an equal description goes after the existing one.
        ''' </summary>
        Private Sub AddToCol(C As Collection, E As clsCodeElement)
            ' Nach Beschreibung sortiert einfügen
            For j As Integer = 1 To C.Count
                Dim tmp = CType(C(j), clsCodeElement)
                ' The ">" on strings follows the project's Option Compare setting, so the exact
                ' order of names with umlauts or accents depends on that setting.
                If tmp.Beschreibung > E.Beschreibung Then
                    Try
                        ' The named argument Before takes the 1-based position of the element that
                        ' E is placed in front of.
                        C.Add(E, Before:=j)
                    Catch ex As Exception
                        ' Ok, kann vorkommen, dass der Vorgänger auch evtl. ersetzt wird.
                    End Try
                    ' Leaves straight after the insert so that the Add after the loop does not add
                    ' E a second time.
                    Exit Sub
                End If
            Next

            ' Hinzufügen des Objekts zur Kollektion
            C.Add(E)
        End Sub

        ''' <summary>
        ''' Each call costs a linear scan, so building the list takes quadratic time, which is
        ''' negligible for a list of this size.
        ''' </summary>
        Public Sub New()

            objCol = New Collection
            ' The call order does not matter for the result, because AddToCol places every row by
            ' its description.
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("AR", "Argentinien", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("AX", "Âland", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("AL", "Albanien", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("AM", "Armenien", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("AT", "Österreich", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("BE", "Belgien", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("CH", "Schweiz", ";;"))
            ' The synonym only repeats the code, so it matches the same input that the code
            ' comparison already catches.
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("CN", "China", ";CN;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("CZ", "Tschechische Republik", ";CZ;"))
            ' Accepts the one-letter and three-letter forms "D" and "DEU" besides the code itself.
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("DE", "Deutschland", ";DE;D;DEU;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("DK", "Dänemark", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("ES", "Spanien", ";;"))
            ' Accepts "F" for France; matching is case-sensitive, so "f" does not match.
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("FR", "Frankreich", ";F;FR;"))
            ' Accepts "I" and "ITA" besides "IT".
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("IT", "Italien", ";I;IT;ITA;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("LI", "Liechtenstein", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("LT", "Litauen", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("LU", "Luxemburg", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("GB", "Vereinigtes Königreich Großbritannien und Nordirland", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("NL", "Niederlande", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("NO", "Norwegen", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("SE", "Schweden", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("FI", "Finnland", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("LV", "Lettland", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("BY", "Weißrussland", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("EE", "Estland", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("SK", "Slowakei", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("HU", "Ungarn", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("RO", "Rumänien", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("HR", "Kroatien", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("SI", "Slowenien", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("RS", "Serbien", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("XK", "Kosovo", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("MK", "Mazedonien", ";;"))
            ' A second Albanien row is added here; because only a strictly greater description
            ' moves an insert forward, it lands just after the first, both stay in the collection,
            ' and lookups for "AL" stop at the first.
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("AL", "Albanien", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("EL", "Griechenland", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("TR", "Türkei", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("MD", "Moldawien", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("UA", "Ukraine", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("KZ", "Kasachstan", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("RU", "Russland", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("ME", "Montenegro", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("MC", "Monaco", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("AD", "Andorra", ";;"))
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("MA", "Marokko", ";;"))
            ' Last row; once the constructor ends the collection holds every row in name order and
            ' is not changed again inside this class.
            AddToCol(objCol, New clsZUGFeRD_Codelisten.clsCodeElement("SM", "San Marino", ";;"))
        End Sub

    End Class

    ' URILISTEN
    Class ZUGFeRD2_1_URI
        ''' <summary>
        ''' urn:un:unece:uncefact:data:standard:CrossIndustryInvoice:100
        ''' </summary>
        Public Const cUriRSM As String = "urn:un:unece:uncefact:data:standard:CrossIndustryInvoice:100"
        ''' <summary>
        ''' urn:un:unece:uncefact:data:standard:ReusableAggregateBusinessInformationEntity:100
        ''' </summary>
        Public Const cUriRAM As String = "urn:un:unece:uncefact:data:standard:ReusableAggregateBusinessInformationEntity:100"
        ''' <summary>
        ''' urn:un:unece:uncefact:data:standard:UnqualifiedDataType:100
        ''' </summary>
        Public Const cUriUDT As String = "urn:un:unece:uncefact:data:standard:UnqualifiedDataType:100"
    End Class

End Class
