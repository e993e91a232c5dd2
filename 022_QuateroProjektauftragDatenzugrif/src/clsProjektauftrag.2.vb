' Computes the cash-discount due date, records print dates per order status, and adds seller,
' buyer, ship-to and delivery-date elements to a ZUGFeRD invoice XML document. SetDruckdatum
' writes only when the GoBD lock is off and editing is allowed, and then saves at once.
' GetSkontozieldatum reads the print date stored by that path. AddToDocument expects a document
' that already has the agreement and delivery sections, with ram/rsm/udt namespace declarations on
' its root element. Option Compare Text makes string equality here, such as the Nummer check,
' case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Xml
Imports Quatero.ProjektRegieauftrag
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.DataSets
Imports Quatero.GOBD.Interfaces
Imports Quatero.Artikel.Daten
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Interfaces
Imports Quatero.Terminplaner.Allgemein
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports quatero.Druckengine.Interfaces
Imports Quatero.Basis.IxmeTo

Partial Public Class clsProjektauftrag
    Inherits Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling
    Implements IProjektRegieVorgang, IZUGFeRDErzeugung, IZUGFeRD_DateianhangVerarbeitung

    Public Function GetSkontozieldatum(AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, SonstKey As String) As Date
        Dim dtDatum As Date
        dtDatum = GetDruckdatum(AuftragStatus, SonstKey, False)
        ' #12/31/1899# counts as "no print date", so the due date is then based on today. With
        ' Skontoziel 10 and the month-end option, a mid-month date gives ten days after that
        ' month's last day.
        If dtDatum = #12/31/1899# Then dtDatum = Today
        If SkontozielZuMonatsende Then
            Return DateAdd(DateInterval.Day, Skontoziel, UtilDate.GetMonatsende(dtDatum))
        Else
            Return DateAdd(DateInterval.Day, Skontoziel, dtDatum)
        End If
    End Function

    Public Sub SetDruckdatum(AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, SonstKey As String, MengeAus As Integer, Druckdatum As Date)
        Dim bErlaubt As Boolean
        If Not GoDBGesperrt Then
            bErlaubt = CheckBearbeitenErlaubt(AuftragStatus, SonstKey, "", False, False)
        Else
            bErlaubt = False
        End If
        Dim rowDatum As tblAuftrag_Druckdatum.Auftrag_DruckdatumRow
        If bErlaubt Then
            rowDatum = Nothing
            ' For statuses that map to sub-position status 40, the row is matched by status alone,
            ' ignoring SonstKey, and the first match wins.
            If evrovanProjektauftrag.GetStatusFürUnterpos(AuftragStatus) = 40 Then
                For Each rowDatum In DTDruckdatum
                    If rowDatum.Status = CInt(AuftragStatus) Then
                        Exit For
                    End If
                Next
                ' A For Each that finds no match leaves rowDatum on the last row visited, so this
                ' resets it to Nothing before the insert branch.
                If rowDatum IsNot Nothing AndAlso Not rowDatum.Status = CInt(AuftragStatus) Then rowDatum = Nothing
            Else
                ' Lookup by the composite key of order number, status and number.
                rowDatum = DTDruckdatum.FindByAuftragNrStatusNummer(AuftragNr, CInt(AuftragStatus), SonstKey)
            End If
            If rowDatum Is Nothing Then
                rowDatum = DTDruckdatum.NewAuftrag_DruckdatumRow()
                rowDatum.AuftragNr = AuftragNr
                rowDatum.Status = CInt(AuftragStatus)
                rowDatum.Nummer = SonstKey
                rowDatum.MengeAus = CShort(MengeAus)
                rowDatum.DruckDatum = Druckdatum
                ' A newly added row does not update the date fields in ProjektDaten; only the
                ' existing-row branch below does that.
                objDTDruckdatum.AddAuftrag_DruckdatumRow(rowDatum)
            Else
                ' Writes happen only if the stored date is null or differs, the number differs, or
                ' the quantity differs. Otherwise the row is left untouched.
                If Not (Not rowDatum.IsDruckDatumNull() AndAlso rowDatum.DruckDatum = Druckdatum AndAlso rowDatum.Nummer = SonstKey) OrElse Not rowDatum.MengeAus = MengeAus Then
                    rowDatum.DruckDatum = Druckdatum
                    rowDatum.Nummer = SonstKey
                    rowDatum.MengeAus = CShort(MengeAus)
                End If
                If AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAngebot Then
                    ProjektDaten.AngebotDatum = Druckdatum
                ElseIf AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung Then
                    ProjektDaten.AuftragDatum = Druckdatum
                ElseIf AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung Then
                    ProjektDaten.SchlußrechnungDatum = Druckdatum
                End If
            End If
            ' Reached only when editing was allowed, so a blocked call neither changes nor saves
            ' anything.
            SaveChanges()
        End If
    End Sub

    ''' <summary>
    ''' Empty override: copying from an XML node has no effect for this class.
    ''' </summary>
    Public Overrides Sub CopyFrom(QuellNode As XmlNode)
    End Sub

    Public Function SetTestIndicator() As Boolean Implements IZUGFeRDErzeugung.SetTestIndicator
        ' The ZUGFeRD output is never marked as a test document.
        Return False
    End Function

    Public Sub AddToDocument(DestDoc As XmlDocument, SkontoBeträge As List(Of clsSkontoTeilbetrag), ALeistungsdatum As Date) Implements IZUGFeRDErzeugung.AddToDocument
        Dim nodeAbschnitt, nodeVerkäufer, nodeKäufer, nodeAdresse As XmlNode
        Dim sName As String
        Dim dtFirma As DataTable
        Dim adrRechnung As clsAuftragAdresse = LoadAdresse(21, AuftragStatus, SonstKey)
        Dim nodeRoot As XmlNode = DestDoc.FirstChild
        ' When the first child is the XML declaration, the root element is taken as the second
        ' child.
        If nodeRoot.GetType() Is GetType(XmlDeclaration) Then nodeRoot = DestDoc.ChildNodes.Item(1)
        ' Namespace URIs are read from the root, so the created elements reuse the document's own
        ' prefixes.
        Dim nsRam As String = CStr(clsXMLObjectPropertyConnector.GetAttribute(nodeRoot, "xmlns:ram", ""))
        Dim nsRsm As String = CStr(clsXMLObjectPropertyConnector.GetAttribute(nodeRoot, "xmlns:rsm", ""))
        Dim nsUdt As String = CStr(clsXMLObjectPropertyConnector.GetAttribute(nodeRoot, "xmlns:udt", ""))
        nodeAbschnitt = DestDoc.GetElementsByTagName("ram:ApplicableSupplyChainTradeAgreement").Item(0)
        nodeVerkäufer = DestDoc.CreateElement("ram:SellerTradeParty", nsRam)
        nodeKäufer = DestDoc.CreateElement("ram:BuyerTradeParty", nsRam)
        nodeAbschnitt.AppendChild(nodeVerkäufer)
        nodeAbschnitt.AppendChild(nodeKäufer)
        Dim adrLieferung As clsAuftragAdresse
        If BestelldatumKunde.HasValue Then
            With nodeAbschnitt.AppendChild(DestDoc.CreateElement("ram:CustomerOrderReferencedDocument", nsRam))
                ' The date is written as yyyy-MM-dd with a midnight time. An empty customer
                ' reference is written as "ohne".
                .AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:IssueDateTime", Format(BestelldatumKunde, "yyyy-MM-dd") & "T00:00:00"))
                .AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:ID", CStr(IIf(ReferenznummerKunde = "", "ohne", ReferenznummerKunde))))
            End With
        End If
        dtFirma = SqlConnect.OpenDataset("SELECT Wert,Feldname FROM Vorgaben WHERE Feldname LIKE 'FIRMA_%'").Tables(0)
        sName = "[Bez1]"
        For Each rowFirma As DataRow In dtFirma.Rows
            ' Mid from position 7 strips the six-character "FIRMA_" prefix, so the setting
            ' FIRMA_Bez1 fills the [Bez1] placeholder. Settings without a matching placeholder
            ' change nothing.
            sName = Replace(sName, "[" & Mid(CStr(rowFirma("Feldname")), 7, 20) & "]", UtilString.NZ(rowFirma("Wert")))
        Next
        nodeVerkäufer.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:Name", sName))
        nodeAdresse = DestDoc.CreateElement("ram:PostalTradeAddress", nsRam)
        nodeVerkäufer.AppendChild(nodeAdresse)
        clsZUGFeRD_Tools.EigeneFirmendatenToAdrNode(nodeAdresse)
        nodeKäufer.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:ID", CStr(Adresse1.Nummer)))
        nodeKäufer.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:Name", Adresse1.Name1))
        Adresse1.AddToZUGFeRDDocument(nodeKäufer, IZUGFeRDErzeugung.Variante.Comfort)
        adrLieferung = Nothing
        nodeAbschnitt = DestDoc.GetElementsByTagName("ram:ApplicableSupplyChainTradeDelivery").Item(0)
        ' The ship-to party is chosen in the order Adresse3, Adresse2, Adresse4. An address is
        ' used only if its number differs from the buyer's, and the first two must also be
        ' non-zero. If all match the buyer, no ShipToTradeParty is written.
        If Adresse3.Nummer <> 0 AndAlso Not Adresse1.Nummer = Adresse3.Nummer Then
            adrLieferung = Adresse3
        ElseIf Adresse2.Nummer <> 0 AndAlso Not Adresse1.Nummer = Adresse2.Nummer Then
            adrLieferung = Adresse2
        ElseIf Not Adresse1.Nummer = Adresse4.Nummer Then
            adrLieferung = Adresse4
        Else
            adrLieferung = Nothing
        End If
        If adrLieferung IsNot Nothing Then
            nodeKäufer = nodeAbschnitt.AppendChild(DestDoc.CreateElement("ram:ShipToTradeParty", nsRam))
            ' The name joins a label, the address number, a line break and the search name.
            sName = "Lieferung an : " & CStr(adrLieferung.Nummer) & vbCrLf & adrLieferung.Suchname
            nodeKäufer.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:ID", CStr(adrLieferung.Nummer)))
            nodeKäufer.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:Name", sName))
            adrLieferung.AddToZUGFeRDDocument(nodeKäufer, IZUGFeRDErzeugung.Variante.Comfort)
        End If
        ' A delivery event is added only for a real date after the placeholder. Format code 102 is
        ' the UN/EDIFACT code for the yyyyMMdd string written here.
        If ALeistungsdatum > #12/31/1899# Then
            Dim nodeEreignis As XmlNode = nodeAbschnitt.AppendChild(DestDoc.CreateElement("ram:ActualDeliverySupplyChainEvent", nsRam))
            With nodeEreignis.AppendChild(DestDoc.CreateElement("ram:OccurrenceDateTime", nsRam))
                Dim nodeDatum As XmlNode = clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "udt:DateTimeString", Format(ALeistungsdatum, "yyyyMMdd"))
                clsXMLObjectPropertyConnector.SetAttribute(nodeDatum, "format", "102")
                .AppendChild(nodeDatum)
            End With
        End If
    End Sub

End Class
