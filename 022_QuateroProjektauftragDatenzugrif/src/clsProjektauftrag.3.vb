' Fills a ZUGFeRD 2.1 XML document, passed in by the caller, with the header data of a project
' order: seller and buyer parties, order and attachment references, the seller contact, the
' ship-to party and the delivery date. AddToZUGFeRD2_1_Document reads the ram namespace URI from
' the root element. It then appends into the ApplicableHeaderTradeAgreement and
' ApplicableHeaderTradeDelivery elements, so both must already exist in the document. The order
' status and the key passed with it decide which address, clerk and attachment label are used.
' ZUGFeRD_ShipToAdresse picks the delivery party, and two shared helpers build a temporary XML
' path and format amounts with a point as decimal separator.
Option Compare Text

Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis
Imports Quatero.Basis.App
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.DatenBasis
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.DataSets
Imports Quatero.Regieauftrag.Datenzugriff
Imports Quatero.Artikel.Datenzugriff
Imports Quatero.Basis.Interfaces
Imports Quatero.Basis.Vorgaben
Imports Quatero.Adressen.Datenzugriff
Imports Quatero.Terminplaner.Interfaces
Imports ERechnungsLibNET
Imports Quatero.GOBD.Interfaces
Imports System.ServiceModel
Imports quatero.Druckengine.Interfaces

Partial Public Class clsProjektauftrag
    Inherits Global.Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling
    Implements quatero.Druckengine.Interfaces.IZUGFeRDErzeugung

    ''' <summary>
    ''' Erstellte die Grundstruktur für ein ZUGFeRD Dokument
    ''' </summary>
    ''' <param name="DestDoc">Das Quellendokument vom Rechnungsphp</param>
    ''' <param name="_AuftragStatus">Bezugsbegriff aus dem Vorgang der abzurechnen ist</param>
    ''' <param name="_SonstKey">Schlüssel aus dem Vorgang der abzurechnen ist. 
    ''' Aufträge werden nach wie vor mit der Auftragsnummer abgerechnet.
    ''' Ausnahme Teilaufteilung: Ab wird hier anders dargestellt. Der untere Wert ABM;ABPosNr
    ''' Schlussrechnung ist die Auftragsnummer
    ''' </param>
    ''' <param name="ALeistungsdatum">Dies Datum wird in das XML übertragen, wenn im Rechnungscontroller die Leistungsdatum ermittelt wurde.</param>
    Public Sub AddToZUGFeRD2_1_Document(DestDoc As Xml.Xmldocument, _AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, _SonstKey As String, SkontoBeträge As System.Collections.Generic.List(Of quatero.Druckengine.Interfaces.clsSkontoTeilbetrag), ALeistungsdatum As Date, XRechnungErstellen As Boolean, PDFDateiname As String)
        Dim FileTitel As String = ""
        ' rhAdr is loaded here but not read again in this method.
        Dim rhAdr As clsAuftragAdresse = LoadAdresse(21, _AuftragStatus, _SonstKey) 'Zahlungsempfänger genutzt für jdweden Vorgang
        'Namespaces aus dem Document auslesen
        Dim ElemNode As Xml.XmlNode = DestDoc.FirstChild
        ' When the document starts with an XML declaration, the root element is the second child;
        ' otherwise the first child is taken as the root.
        If ElemNode.GetType Is GetType(Xml.XmlDeclaration) Then
            ElemNode = DestDoc.ChildNodes.Item(1)
        End If
        ' The URI bound to the ram prefix on the root is reused for every element created below,
        ' so new ram: elements land in the same namespace as the existing ones. If the attribute
        ' is missing, the empty default is used.
        Dim namespceram As String = CStr(clsXMLObjectPropertyConnector.GetAttribute(ElemNode, "xmlns:ram", ""))
        Dim namespcersm As String = CStr(clsXMLObjectPropertyConnector.GetAttribute(ElemNode, "xmlns:rsm", ""))
        Dim namespceudt As String = CStr(clsXMLObjectPropertyConnector.GetAttribute(ElemNode, "xmlns:udt", ""))
        'Die notwendigen Nodes anlegen
        Dim RootA As Xml.XmlNode = DestDoc.GetElementsByTagName("ram:ApplicableHeaderTradeAgreement").Item(0)
        Dim SellerA As Xml.XmlNode = DestDoc.CreateElement("ram:SellerTradeParty", namespceram)
        SellerA.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:Name", Firmendaten.Bezeichnung_1))
        Dim BuyerA As Xml.XmlNode = DestDoc.CreateElement("ram:BuyerTradeParty", namespceram)
        ' Seller and buyer go in first, so they come before the order and attachment references in
        ' RootA. Their children are added later, while the nodes are already in the tree.
        RootA.AppendChild(SellerA)
        RootA.AppendChild(BuyerA)
        ' The order reference is written only when the customer reference is non-empty. The order
        ' date is added only for plain ZUGFeRD, not for XRechnung, and only when it is after
        ' 1900-01-01.
        If ReferenznummerKunde <> "" Then
            Dim _BuyerOrderReferencedDocument As System.Xml.XmlNode = RootA.AppendChild(DestDoc.CreateElement("ram:BuyerOrderReferencedDocument", namespceram))
            _BuyerOrderReferencedDocument.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:IssuerAssignedID", ReferenznummerKunde))
            If Not XRechnungErstellen AndAlso Me.BestelldatumKunde.HasValue AndAlso Me.BestelldatumKunde > #1/1/1900# Then
                Dim _issueddate As System.Xml.XmlNode = _BuyerOrderReferencedDocument.AppendChild(DestDoc.CreateElement("ram:FormattedIssueDateTime", namespceram))
                Dim _Datestring As System.Xml.XmlNode = clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "a:DateTimeString", Format(BestelldatumKunde, "yyyyMMdd"))
                clsXMLObjectPropertyConnector.SetAttribute(_Datestring, "format", "102")
                _issueddate.AppendChild(_Datestring)
            End If
        End If
        ' With a PDF path, the PDF itself is embedded as Base64 and then only the attachments
        ' marked Uebertragen are added. File.ReadAllBytes throws if the file cannot be read.
        If PDFDateiname <> "" Then
            Dim _RegVorgangKurz As String = ""
            Dim _AdditionalReferencedDocument As System.Xml.XmlNode = RootA.AppendChild(DestDoc.CreateElement("ram:AdditionalReferencedDocument", namespceram))
            ' Only these three statuses get a label. For any other status, _RegVorgangKurz stays
            ' empty, so the ID becomes a blank followed by the key and the Name element is empty.
            Select Case _AuftragStatus
                Case evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung : _RegVorgangKurz = "Abschlagrechnung"
                Case evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung : _RegVorgangKurz = "Schlußrechnung"
                Case evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift : _RegVorgangKurz = "Gutschrift"
            End Select

            ' The ID combines label and key, for example "Gutschrift " followed by the key value.
            _AdditionalReferencedDocument.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:IssuerAssignedID", _RegVorgangKurz & " " & SonstKey))
            _AdditionalReferencedDocument.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:TypeCode", "916"))
            _AdditionalReferencedDocument.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:Name", _RegVorgangKurz))
            Dim _AttachmentBinaryObject As System.Xml.XmlNode = _AdditionalReferencedDocument.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:AttachmentBinaryObject", System.Convert.ToBase64String(System.IO.File.ReadAllBytes(PDFDateiname))))
            clsXMLObjectPropertyConnector.SetAttribute(_AttachmentBinaryObject, "mimeCode", "application/pdf")
            ' The filename attribute carries only what UtilDienst.GetFileName returns for the
            ' path, and the mimeCode is fixed to PDF.
            clsXMLObjectPropertyConnector.SetAttribute(_AttachmentBinaryObject, "filename", UtilDienst.GetFileName(PDFDateiname))
            If ZUGFeRD_Dokumente IsNot Nothing Then
                If ZUGFeRD_Dokumente.Count > 0 Then
                    For Each _ZügferdDatei In Me.ZUGFeRD_Dokumente
                        ' Entries in ZUGFeRD_Dokumente are cast to clsZUGFeRD_Dateianhang, so any
                        ' other element type throws an InvalidCastException here.
                        If CType(_ZügferdDatei, Quatero.Basis.Datentypen.clsZUGFeRD_Dateianhang).Uebertragen = True Then
                            CType(_ZügferdDatei, Quatero.Basis.Datentypen.clsZUGFeRD_Dateianhang).AddToZUGFeRD2_1(DestDoc, RootA, namespceram, XRechnungErstellen)
                        End If
                    Next
                End If
            End If
        Else
            '260117 Keine weiteren ZUGFeRD Dateianhänge mitgeben
            If ZUGFeRD_Variante <> 9 Then
                If ZUGFeRD_Dokumente IsNot Nothing Then
                    If ZUGFeRD_Dokumente.Count > 0 Then
                        For Each _ZügferdDatei In Me.ZUGFeRD_Dokumente
                            CType(_ZügferdDatei, Quatero.Basis.Datentypen.clsZUGFeRD_Dateianhang).AddToZUGFeRD2_1(DestDoc, RootA, namespceram, XRechnungErstellen)
                        Next
                    End If
                End If
            End If
        End If

        ' The address node is created here but appended only further down, so the contact block,
        ' when written, comes before the postal address inside SellerA.
        Dim SellerContactT As Xml.XmlNode = DestDoc.CreateElement("ram:PostalTradeAddress", namespceram)
        ' The seller contact block is written only for XRechnung output.
        If XRechnungErstellen Then
            Dim _ram_DefinedTradeContact As System.Xml.XmlNode = SellerA.AppendChild(DestDoc.CreateElement("ram:DefinedTradeContact", namespceram))
            ' With the per-status clerk setting, the person name comes from
            ' GetSachbearbeiterZuStatus, and phone and e-mail come from the clerk stored on the
            ' invoice being billed.
            If ProjektRegieVorgaben.AUFTR_SachbearbProStatus Then
                '250116 Neu
                _ram_DefinedTradeContact.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:PersonName", GetSachbearbeiterZuStatus(_AuftragStatus, _SonstKey)))
                If _AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung Then
                    Dim _ABRech As clsABRechnungModel = GetABRechnung(_SonstKey)
                    ' A clerk counts as assigned only when the address number is positive and the
                    ' selection object is loaded. Phone and e-mail then each fall back to the
                    ' company's values when empty.
                    If _ABRech.AdrNrSachbearbeiter > 0 AndAlso _ABRech.AuswahlSachbearbeiter IsNot Nothing Then

                        Dim _ram_TelephoneUniversalCommunication As System.Xml.XmlNode = _ram_DefinedTradeContact.AppendChild(DestDoc.CreateElement("ram:TelephoneUniversalCommunication", namespceram))
                        If _ABRech.AuswahlSachbearbeiter.Telefon <> "" Then
                            _ram_TelephoneUniversalCommunication.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:CompleteNumber", _ABRech.AuswahlSachbearbeiter.Telefon))
                        Else
                            _ram_TelephoneUniversalCommunication.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:CompleteNumber", Firmendaten.Telefon))
                        End If

                        Dim _ram_EmailURIUniversalCommunication As System.Xml.XmlNode = _ram_DefinedTradeContact.AppendChild(DestDoc.CreateElement("ram:EmailURIUniversalCommunication", namespceram))
                        If _ABRech.AuswahlSachbearbeiter.eMail <> "" Then
                            _ram_EmailURIUniversalCommunication.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:URIID", _ABRech.AuswahlSachbearbeiter.eMail))
                        Else
                            _ram_EmailURIUniversalCommunication.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:URIID", Firmendaten.eMail))
                        End If
                    Else
                        Dim _ram_TelephoneUniversalCommunication As System.Xml.XmlNode = _ram_DefinedTradeContact.AppendChild(DestDoc.CreateElement("ram:TelephoneUniversalCommunication", namespceram))
                        _ram_TelephoneUniversalCommunication.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:CompleteNumber", Firmendaten.Telefon))
                        Dim _ram_EmailURIUniversalCommunication As System.Xml.XmlNode = _ram_DefinedTradeContact.AppendChild(DestDoc.CreateElement("ram:EmailURIUniversalCommunication", namespceram))
                        _ram_EmailURIUniversalCommunication.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:URIID", Firmendaten.eMail))
                    End If
                ElseIf _AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift Then
                    Dim _Gutschrift As clsGutschriftModel = GetGutschrift(_SonstKey)
                    ' For a credit note with no clerk assigned, no else branch follows, so the
                    ' contact holds only the person name and no phone or e-mail elements.
                    If _Gutschrift.AdrNrSachbearbeiter > 0 AndAlso _Gutschrift.AuswahlSachbearbeiter IsNot Nothing Then

                        Dim _ram_TelephoneUniversalCommunication As System.Xml.XmlNode = _ram_DefinedTradeContact.AppendChild(DestDoc.CreateElement("ram:TelephoneUniversalCommunication", namespceram))
                        If _Gutschrift.AuswahlSachbearbeiter.Telefon <> "" Then
                            _ram_TelephoneUniversalCommunication.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:CompleteNumber", _Gutschrift.AuswahlSachbearbeiter.Telefon))
                        Else
                            _ram_TelephoneUniversalCommunication.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:CompleteNumber", Firmendaten.Telefon))
                        End If

                        Dim _ram_EmailURIUniversalCommunication As System.Xml.XmlNode = _ram_DefinedTradeContact.AppendChild(DestDoc.CreateElement("ram:EmailURIUniversalCommunication", namespceram))
                        If _Gutschrift.AuswahlSachbearbeiter.eMail <> "" Then
                            _ram_EmailURIUniversalCommunication.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:URIID", _Gutschrift.AuswahlSachbearbeiter.eMail))
                        Else
                            _ram_EmailURIUniversalCommunication.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:URIID", Firmendaten.eMail))
                        End If
                    End If
                ElseIf _AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung Then
                    ' The final invoice uses the order's own AdrNrSachbearbeiterSchlussrech and
                    ' AuswahlSachbearbeiterSR rather than a separately loaded model.
                    If AdrNrSachbearbeiterSchlussrech > 0 AndAlso AuswahlSachbearbeiterSR IsNot Nothing Then

                        Dim _ram_TelephoneUniversalCommunication As System.Xml.XmlNode = _ram_DefinedTradeContact.AppendChild(DestDoc.CreateElement("ram:TelephoneUniversalCommunication", namespceram))
                        If AuswahlSachbearbeiterSR.Telefon <> "" Then
                            _ram_TelephoneUniversalCommunication.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:CompleteNumber", AuswahlSachbearbeiterSR.Telefon))
                        Else
                            _ram_TelephoneUniversalCommunication.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:CompleteNumber", Firmendaten.Telefon))
                        End If

                        ' In this branch only the phone falls back to company data. The e-mail is
                        ' written exactly as stored on the clerk, even when empty.
                        Dim _ram_EmailURIUniversalCommunication As System.Xml.XmlNode = _ram_DefinedTradeContact.AppendChild(DestDoc.CreateElement("ram:EmailURIUniversalCommunication", namespceram))
                        _ram_EmailURIUniversalCommunication.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:URIID", AuswahlSachbearbeiterSR.eMail))
                    Else
                        Dim _ram_TelephoneUniversalCommunication As System.Xml.XmlNode = _ram_DefinedTradeContact.AppendChild(DestDoc.CreateElement("ram:TelephoneUniversalCommunication", namespceram))
                        _ram_TelephoneUniversalCommunication.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:CompleteNumber", Firmendaten.Telefon))
                        Dim _ram_EmailURIUniversalCommunication As System.Xml.XmlNode = _ram_DefinedTradeContact.AppendChild(DestDoc.CreateElement("ram:EmailURIUniversalCommunication", namespceram))
                        _ram_EmailURIUniversalCommunication.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:URIID", Firmendaten.eMail))
                    End If
                Else
                    ' Any other status gets the person name from GetSachbearbeiterZuStatus and the
                    ' company's phone and e-mail.
                    Dim _ram_TelephoneUniversalCommunication As System.Xml.XmlNode = _ram_DefinedTradeContact.AppendChild(DestDoc.CreateElement("ram:TelephoneUniversalCommunication", namespceram))
                    _ram_TelephoneUniversalCommunication.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:CompleteNumber", Firmendaten.Telefon))
                    Dim _ram_EmailURIUniversalCommunication As System.Xml.XmlNode = _ram_DefinedTradeContact.AppendChild(DestDoc.CreateElement("ram:EmailURIUniversalCommunication", namespceram))
                    _ram_EmailURIUniversalCommunication.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:URIID", Firmendaten.eMail))
                End If
            Else
                ' Without the per-status setting, the order's Sachbearbeiter is the contact name,
                ' and phone and e-mail are always the company's.
                _ram_DefinedTradeContact.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:PersonName", Me.Sachbearbeiter))
                Dim _ram_TelephoneUniversalCommunication As System.Xml.XmlNode = _ram_DefinedTradeContact.AppendChild(DestDoc.CreateElement("ram:TelephoneUniversalCommunication", namespceram))
                _ram_TelephoneUniversalCommunication.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:CompleteNumber", Firmendaten.Telefon))
                Dim _ram_EmailURIUniversalCommunication As System.Xml.XmlNode = _ram_DefinedTradeContact.AppendChild(DestDoc.CreateElement("ram:EmailURIUniversalCommunication", namespceram))
                _ram_EmailURIUniversalCommunication.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:URIID", Firmendaten.eMail))
            End If
        End If

        SellerA.AppendChild(SellerContactT)
        ' The address node is already attached to SellerA before it is handed to
        ' EigeneFirmendatenToAdrNode, so whatever that call adds to it ends up in the document.
        clsZUGFeRD_Tools.EigeneFirmendatenToAdrNode(SellerContactT)
        ' Up to two tax registrations are added, one for Steuernummer and one for UStIdNr, each
        ' only when its value is non-empty and told apart by schemeID.
        If Firmendaten.Steuernummer <> "" Then SellerA.AppendChild(clsXMLObjectPropertyConnector.CreateNode(SellerContactT.OwnerDocument, "ram:SpecifiedTaxRegistration", clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(SellerContactT.OwnerDocument, "ram:ID", Firmendaten.Steuernummer), "schemeID", "FC")))

        If Firmendaten.UStIdNr <> "" Then SellerA.AppendChild(clsXMLObjectPropertyConnector.CreateNode(SellerContactT.OwnerDocument, "ram:SpecifiedTaxRegistration", clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(SellerContactT.OwnerDocument, "ram:ID", Firmendaten.UStIdNr), "schemeID", "VA")))

        '-- hier steht der Name des Kunden ----------------------------------------
        Select Case _AuftragStatus
            ' The buyer depends on the status. StatusAbschlagRechnung and StatusGutschrift use
            ' Adresse1 of the model loaded by key. StatusSchlußRechnung builds address 1 through
            ' CreateAdressObject with an empty key. Every other status uses the order's Adresse1.
            Case evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung
                Dim _ABRech As clsABRechnungModel = GetABRechnung(_SonstKey)
                BuyerA.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:ID", CStr(_ABRech.Adresse1.Nummer)))
                BuyerA.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:Name", _ABRech.Adresse1.Name1))
                _ABRech.Adresse1.AddToZUGFeRDDocument(BuyerA, IZUGFeRDErzeugung.Variante.ZUGFeRD2_1)
            Case evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift
                Dim _Gutschrift As clsGutschriftModel = GetGutschrift(_SonstKey)
                BuyerA.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:ID", CStr(_Gutschrift.Adresse1.Nummer)))
                BuyerA.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:Name", _Gutschrift.Adresse1.Name1))
                _Gutschrift.Adresse1.AddToZUGFeRDDocument(BuyerA, IZUGFeRDErzeugung.Variante.ZUGFeRD2_1)
            Case evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung
                Dim _Adr As clsAuftragAdresse = CreateAdressObject(1, evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung, "")
                BuyerA.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:ID", CStr(_Adr.Nummer)))
                BuyerA.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:Name", _Adr.Name1))
                _Adr.AddToZUGFeRDDocument(BuyerA, IZUGFeRDErzeugung.Variante.ZUGFeRD2_1)
            Case Else
                BuyerA.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:ID", CStr(Adresse1.Nummer)))
                BuyerA.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:Name", Adresse1.Name1))
                Adresse1.AddToZUGFeRDDocument(BuyerA, IZUGFeRDErzeugung.Variante.ZUGFeRD2_1)
        End Select
        ' RootA is switched to the delivery header, so the ship-to party and the delivery event
        ' below go there, not into the agreement.
        Dim rhAdr2 As clsAuftragAdresse = ZUGFeRD_ShipToAdresse()
        RootA = DestDoc.GetElementsByTagName("ram:ApplicableHeaderTradeDelivery").Item(0)
        ' A ship-to party is written only when ZUGFeRD_ShipToAdresse returns an address that
        ' reports itself valid for XRechnung. Its name gets the prefix "Lieferung an: ".
        If rhAdr2 IsNot Nothing AndAlso rhAdr2.GueltigeXRechnung_Adresse Then
            Dim ShipToA As Xml.XmlNode = RootA.AppendChild(DestDoc.CreateElement("ram:ShipToTradeParty", namespceram))
            FileTitel = "Lieferung an: " & rhAdr2.Name1
            ShipToA.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:ID", CStr(rhAdr2.Nummer)))
            ShipToA.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:Name", FileTitel))
            rhAdr2.AddToZUGFeRDDocument(ShipToA, IZUGFeRDErzeugung.Variante.ZUGFeRD2_1)
        End If
        ' An unset Date parameter (0001-01-01) or any date up to 1900-01-01 is skipped, so the
        ' delivery event appears only when a real service date was passed.
        If ALeistungsdatum > #1/1/1900# Then
            Dim _ram_ActualDeliverySupplyChainEvent As System.Xml.XmlNode = RootA.AppendChild(DestDoc.CreateElement("ram:ActualDeliverySupplyChainEvent", namespceram))
            Dim _ram_OccurrenceDateTime As System.Xml.XmlNode = _ram_ActualDeliverySupplyChainEvent.AppendChild(DestDoc.CreateElement("ram:OccurrenceDateTime", namespceram))
            Dim _udt_DateTimeString As System.Xml.XmlNode = clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "udt:DateTimeString", Format(ALeistungsdatum, "yyyyMMdd"))
            clsXMLObjectPropertyConnector.SetAttribute(_udt_DateTimeString, "format", "102")
            _ram_OccurrenceDateTime.AppendChild(_udt_DateTimeString)
        End If

    End Sub
    ''' <summary>
    ''' Liefert eine Adresse zurück, sofern sie nicht mit der Rechnungsempfängeradresse übereinstimmt
    ''' </summary>
    Public Function ZUGFeRD_ShipToAdresse() As clsAuftragAdresse
        ' The checks run in order Adresse3, Adresse2, Adresse4, and the first that has a number
        ' different from Adresse1's wins. For Adresse3 and Adresse2, a number of 0 means not set.
        ' Adresse4 has no zero check, so with Adresse1 number 5 and Adresse4 number 0, Adresse4 is
        ' returned. The caller then filters it through GueltigeXRechnung_Adresse.
        If Adresse3.Nummer <> 0 AndAlso Adresse1.Nummer <> Adresse3.Nummer Then
            Return Adresse3
        ElseIf Adresse2.Nummer <> 0 AndAlso Adresse1.Nummer <> Adresse2.Nummer Then
            Return Adresse2
        ElseIf Adresse1.Nummer <> Adresse4.Nummer Then
            Return Adresse4
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Neue xml Datei nach dem Muster ZUGFeRD_TempDateiname def.xml im Sperr/Fehlerordner 
    ''' </summary>
    Friend Shared Function CreateZUGFeRD_TempDateiname() As String
        ' The path is LokalerPfad followed by "tmpZUGFERD", a 12-digit timestamp of two-digit
        ' year, day, month, hour, minute and second, and ".xml". Two calls within the same second
        ' produce the same path.
        Return App.ProgPfad.LokalerPfad & "tmpZUGFERD" & Format(System.DateTime.Now, "yyddMMHHmmss") & ".xml"
    End Function
    ''' <summary>
    ''' Formatiert einen Double zwecks Ausgabe im XRechnungsformat
    ''' </summary>
    ''' <param name="dblW">Der zu formatierende Double Wert</param>
    Public Shared Function FormatBetrag(ByVal dblW As Double, Optional NK As Byte = 2) As String
        ' For NK = 2 the pattern is "#,##0.00", and for NK = 0 it is "#0". Format outputs the
        ' current culture's group and decimal characters, which the code below normalises.
        Dim s As String = Format(dblW, CStr("#" & IIf(NK > 0, ",", "") & StrDup(NK, "#") & "0" & IIf(NK > 0, ".", "") & StrDup(NK, "0")))
        Dim iX As Integer = InStr(s, ".")
        Dim iY As Integer = InStr(s, ",")
        ' When both separators appear, whichever comes first is the group separator and is
        ' removed. Under German settings 1234.5 formats as "1.234,50": the point comes first, is
        ' dropped, and the comma becomes a point, giving "1234.50". Under English settings
        ' "1,234.50" loses its comma, giving the same result.
        If iX > 0 AndAlso iY > 0 Then
            If iX < iY Then
                Return Replace(Replace(s, ".", ""), ",", ".")
            Else
                Return Replace(s, ",", "")
            End If
        Else
            ' With at most one separator it is taken as the decimal one. German "12,50" becomes
            ' "12.50", English "12.50" stays as it is, and NK = 0 output such as "1234" is
            ' returned unchanged.
            Return Replace(s, ",", ".")
        End If

    End Function

End Class
