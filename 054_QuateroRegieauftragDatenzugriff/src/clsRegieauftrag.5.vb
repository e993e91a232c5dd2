' Builds the invoice party sections of ZUGFeRD XML documents for a Regie order and exposes order
' state to the UI through change notifications. The two document builders first locate the root
' element and read its ram/rsm/udt namespace URIs, then append seller, buyer, reference,
' attachment and delivery nodes in a fixed order beneath elements that must already exist in the
' target document. Both builders assemble the seller name by filling the "[Bez1]" placeholder from
' FIRMA_ settings rows. Settings objects and the remarks table are created lazily on first access
' and then kept for the object's lifetime. Changing AuftragStatus can assign a SonstKey, ABA
' status, a positions line and a counter-account, and then raises the status-change event. Option
' Compare Text makes every string comparison here case-insensitive, so "all" matches "ALL" and
' "zuschlagsgruppen" matches "Zuschlagsgruppen".
Option Compare Text

#Region "Imports "
Imports System.Xml
Imports clsRegieblatt = Quatero.Regieauftrag.Datenzugriff.tblKleinteil_Bemerkung
Imports System.Data.SqlClient
Imports Quatero.Regieauftrag.Datenzugriff.tblKleinteil_BemerkungTableAdapters
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Interfaces
Imports Quatero.Basis
Imports System.ComponentModel
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Basis.Datentypen
Imports Quatero.ProjektRegieauftrag.Basis
Imports quatero.Druckengine.Interfaces
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Basis.IxmeTo

#End Region

''' <summary>
''' Datenklasse reg_aufträge (vereinfacht=kleiner)
''' </summary>
''' <remarks></remarks>
Partial Public Class clsRegieauftrag
    Implements IProjektRegieVorgang, IZUGFeRDErzeugung
    Implements INotifyPropertyChanged
    Implements ICheckAufFremdUpdate
    Implements IZUGFeRD_DateianhangVerarbeitung

#Region "Variablen"

#End Region 'Variablen

#Region "Enguß"

    ''' <summary>
    ''' Writes seller and buyer trade parties under the existing
    ''' ram:ApplicableSupplyChainTradeAgreement element. If that element is absent, Item(0) returns
    ''' Nothing and the AppendChild calls throw. The seller is built from the company settings and
    ''' EigeneFirmendatenToAdrNode, and the buyer is built from the address loaded with
    ''' LoadAdresse(1).
    ''' </summary>
    Public Sub AddToDocument(ByVal DestDoc As XmlDocument, ByVal SkontoBeträge As List(Of clsSkontoTeilbetrag), ByVal ALeistungsdatum As Date) Implements IZUGFeRDErzeugung.AddToDocument
        Dim objAdr As clsRegieAdresse = LoadAdresse(1),
            RootNode As XmlNode = DestDoc.FirstChild,
            nsRamstring As String,
            nsRsmstring As String,
            nsUdtstring As String,
            SellerTradeParty As XmlNode,
            tmpnode2 As XmlNode,
            tmpnode3 As XmlNode,
            FirmenName As String,
            AddresseNode As XmlNode,
            dt As DataTable,
            objAdrEigene As clsRegieAdresse

        ' The first child may be the XML declaration rather than the root element, and reading
        ' namespace attributes from it would return nothing. In that case the next child is
        ' treated as the root.
        If RootNode.GetType() = GetType(XmlDeclaration) Then
            RootNode = DestDoc.ChildNodes(1)
        End If

        ' New elements are created with the namespace URIs declared on the root element, so the
        ' prefixed names bind to the same namespaces as the rest of the document. A missing
        ' declaration falls back to "".
        nsRamstring = clsXMLObjectPropertyConnector.GetAttribute(RootNode, "xmlns:ram", "")
        nsRsmstring = clsXMLObjectPropertyConnector.GetAttribute(RootNode, "xmlns:rsm", "")
        nsUdtstring = clsXMLObjectPropertyConnector.GetAttribute(RootNode, "xmlns:udt", "")

        tmpnode2 = DestDoc.GetElementsByTagName("ram:ApplicableSupplyChainTradeAgreement").Item(0)
        SellerTradeParty = DestDoc.CreateElement("ram:SellerTradeParty", nsRamstring)
        tmpnode3 = DestDoc.CreateElement("ram:BuyerTradeParty", nsRamstring)
        ' SellerTradeParty is appended before BuyerTradeParty, and that append order becomes the
        ' element order in the XML.
        tmpnode2.AppendChild(SellerTradeParty)
        tmpnode2.AppendChild(tmpnode3)

        dt = SqlConnect.OpenDataset("SELECT Wert,Feldname FROM Vorgaben WHERE Feldname LIKE 'FIRMA_%'").Tables(0)
        FirmenName = "[Bez1]"

        For Each row As DataRow In dt.Rows
            ' Mid(...,7,20) removes the six-character "FIRMA_" prefix, so a row with Feldname
            ' "FIRMA_Bez1" and Wert "X" turns "[Bez1]" into "X". Rows with other suffixes match
            ' nothing, and if no row matches, the literal "[Bez1]" is written as the name.
            FirmenName = Replace(FirmenName, "[" & Mid(row("Feldname"), 7, 20) & "]", UtilString.NZ(row("Wert")), , , CompareMethod.Text)
        Next
        SellerTradeParty.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:Name", FirmenName))
        AddresseNode = DestDoc.CreateElement("ram:PostalTradeAddress", nsRamstring)
        SellerTradeParty.AppendChild(AddresseNode)
        'Adressdaten hinzufügen
        clsZUGFeRD_Tools.EigeneFirmendatenToAdrNode(AddresseNode)

        objAdrEigene = LoadAdresse(1)

        tmpnode3.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:ID", objAdrEigene.Nummer))
        tmpnode3.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:Name", objAdrEigene.Name1))
        AddresseNode = DestDoc.CreateElement("ram:PostalTradeAddress", nsRamstring)
        tmpnode3.AppendChild(AddresseNode)
        AddresseNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:PostcodeCode", objAdrEigene.PLZ))
        AddresseNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:LineOne", objAdrEigene.Strasse))
        ' Only one LineTwo is written: Name2 takes precedence, and Name3 is used only when Name2
        ' is empty.
        If objAdrEigene.Name2 <> "" Then
            AddresseNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:LineTwo", objAdrEigene.Name2))
        ElseIf objAdrEigene.Name3 <> "" Then
            AddresseNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:LineTwo", objAdrEigene.Name3))
        End If
        AddresseNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:CityName", objAdrEigene.Ort))
        AddresseNode.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:CountryID", objAdrEigene.GetLandISO3166_1_alpha_2))

        ' Only one tax registration is written here. The VAT id (scheme "VA") is preferred, and
        ' the tax number (scheme "FC") is used only when no VAT id exists. If both are empty, the
        ' buyer gets no registration element.
        If objAdrEigene.UStIdent <> "" Then
            tmpnode3.AppendChild(clsXMLObjectPropertyConnector.CreateNode(DestDoc, "ram:SpecifiedTaxRegistration",
                                                                          clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:ID", objAdrEigene.UStIdent), "schemeID", "VA")))
        ElseIf objAdrEigene.Steuernummer <> "" Then
            'Bei Unternehmen mit Sitz/Geschäftsleitung in Deutschland
            'ist eine Steuernummer erforderlich.
            '    ' Die Kunden-Steuernummer kann über BT-49 mit der Schema-ID "FC" angegeben werden, also:
            '    '   <ram:SpecifiedTaxRegistration>
            '    '       <ram:ID schemeID="FC">201/113/40209<!-- BT-49; Kunden-Steuernummer --/></ram:ID>
            '    '   </ram:SpecifiedTaxRegistration>

            tmpnode3.AppendChild(clsXMLObjectPropertyConnector.CreateNode(DestDoc, "ram:SpecifiedTaxRegistration",
                                                                          clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:ID", objAdrEigene.Steuernummer), "schemeID", "FC")))
        End If

    End Sub

    ''' <summary>
    ''' Returns the delivery address only when it is a real, distinct party. Adresse3 is checked
    ''' first, then Adresse4. Each must have a non-zero number that differs from Adresse1's.
    ''' Example: Adresse1 = 100, Adresse3 = 100 and Adresse4 = 205 returns Adresse4; if both are 0
    ''' or equal to 100, it returns Nothing.
    ''' </summary>
    Public Function ZUGFeRD_ShipToAdresse() As clsRegieAdresse

        If Adresse3.Nummer <> 0 AndAlso Adresse1.Nummer <> Adresse3.Nummer Then
            Return Adresse3
        ElseIf Adresse4.Nummer <> 0 AndAlso Adresse1.Nummer <> Adresse4.Nummer Then
            Return Adresse4
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Builds the ZUGFeRD 2.1 header sections. It appends seller and buyer parties, an optional
    ''' buyer order reference, an optional embedded PDF and flagged attachments under
    ''' ram:ApplicableHeaderTradeAgreement, then ship-to and delivery date under
    ''' ram:ApplicableHeaderTradeDelivery. Both target elements must already exist in DestDoc.
    ''' _XRechnungErstellen switches off the order date and switches on the seller contact block.
    ''' </summary>
    Public Sub AddToZUGFeRD2_1_Document(ByVal DestDoc As XmlDocument, ByVal SkontoBeträge As List(Of clsSkontoTeilbetrag), ByVal ALeistungsdatum As Date?, ByVal _XRechnungErstellen As Boolean, ByVal PDFDateiname As String) _

        Dim objAdr As clsRegieAdresse = LoadAdresse(1),
            RootNode As XmlNode = DestDoc.FirstChild,
            nsRamstring As String,
            nsRsmstring As String,
            nsUdtstring As String,
            HeaderAgreementNode As XmlNode,
            SellerTradeParty As XmlNode,
            BuyerTradeParty As XmlNode,
            tmpnode3 As XmlNode,
            FirmenName As String,
            AddresseNode As XmlNode,
            dt As DataTable,
            str As String,
            nodeTmp As XmlNode

        If RootNode.GetType() = GetType(XmlDeclaration) Then
            RootNode = DestDoc.ChildNodes(1)
        End If

        nsRamstring = clsXMLObjectPropertyConnector.GetAttribute(RootNode, "xmlns:ram", "")
        nsRsmstring = clsXMLObjectPropertyConnector.GetAttribute(RootNode, "xmlns:rsm", "")
        nsUdtstring = clsXMLObjectPropertyConnector.GetAttribute(RootNode, "xmlns:udt", "")

        HeaderAgreementNode = DestDoc.GetElementsByTagName("ram:ApplicableHeaderTradeAgreement").Item(0)
        ' Seller and buyer are created up front so they precede the reference documents appended
        ' later. Their content is filled in further down, through the returned node references.
        SellerTradeParty = HeaderAgreementNode.AppendChild(DestDoc.CreateElement("ram:SellerTradeParty", nsRamstring))
        BuyerTradeParty = HeaderAgreementNode.AppendChild(DestDoc.CreateElement("ram:BuyerTradeParty", nsRamstring))

        If ReferenznummerKunde <> "" Then
            tmpnode3 = HeaderAgreementNode.AppendChild(DestDoc.CreateElement("ram:BuyerOrderReferencedDocument", nsRamstring))
            tmpnode3.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:IssuerAssignedID", ReferenznummerKunde))
            ' The customer's order date is written only for non-XRechnung output and only when it
            ' has a value after the cutoff literal. This skips unset or placeholder dates. The
            ' yyyyMMdd format produces eight digits with no separators.
            If Not _XRechnungErstellen AndAlso BestelldatumKunde.HasValue AndAlso BestelldatumKunde > #12/31/1899# Then
                Dim FormattedIssueDateTimeNode As XmlNode = tmpnode3.AppendChild(DestDoc.CreateElement("ram:FormattedIssueDateTime", nsRamstring))
                nodeTmp = clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "a:DateTimeString", Format(BestelldatumKunde, "yyyyMMdd"))
                clsXMLObjectPropertyConnector.SetAttribute(nodeTmp, "format", "102")
                FormattedIssueDateTimeNode.AppendChild(nodeTmp)
            End If
        End If

        ' An empty file name skips the embedded PDF entirely. Otherwise the whole file is read
        ' into memory and Base64-encoded into the node, so a missing or locked file throws here.
        If PDFDateiname <> "" Then
            tmpnode3 = HeaderAgreementNode.AppendChild(DestDoc.CreateElement("ram:AdditionalReferencedDocument", nsRamstring))
            str = GetAuftragStatusText(AuftragStatus)
            ' The document ID combines the status text with SonstKey, separated by a space. The
            ' status text alone is used as the name.
            tmpnode3.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:IssuerAssignedID", str & " " & SonstKey))
            tmpnode3.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:TypeCode", "916"))
            tmpnode3.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:Name", str))

            nodeTmp = tmpnode3.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:AttachmentBinaryObject", System.Convert.ToBase64String(System.IO.File.ReadAllBytes(PDFDateiname))))
            clsXMLObjectPropertyConnector.SetAttribute(nodeTmp, "mimeCode", "application/pdf")
            clsXMLObjectPropertyConnector.SetAttribute(nodeTmp, "filename", UtilDienst.GetFileName(PDFDateiname))

        End If

        ' Each attachment marked Uebertragen appends its own node under the header agreement. It
        ' receives the namespace and XRechnung flag so its output matches this document.
        If ZUGFeRD_Dokumente.Count > 0 Then
            For Each DateianhangZugferd As Quatero.ProjektRegieauftrag.Basis.clsZUGFeRD_Dateianhang In ZUGFeRD_Dokumente
                If DateianhangZugferd.Uebertragen Then
                    DateianhangZugferd.AddToZUGFeRD2_1(DestDoc, HeaderAgreementNode, nsRamstring, _XRechnungErstellen)
                End If
            Next
        End If

        ' The seller name is resolved the same way as in AddToDocument, by filling the "[Bez1]"
        ' placeholder from the FIRMA_ settings rows.
        dt = SqlConnect.OpenDataset("SELECT Wert,Feldname FROM Vorgaben WHERE Feldname LIKE 'FIRMA_%'").Tables(0)
        FirmenName = "[Bez1]"
        For Each row As DataRow In dt.Rows
            FirmenName = Replace(FirmenName, "[" & Mid(row("Feldname"), 7, 20) & "]", UtilString.NZ(row("Wert")), , , CompareMethod.Text)
        Next
        'Firmenname in Verkäuferadresse eintragen
        SellerTradeParty.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:Name", FirmenName))
        ' For XRechnung, a contact is added with the clerk's name and the company phone and
        ' e-mail. It is appended before the postal address, so it precedes it in the output.
        If _XRechnungErstellen Then
            tmpnode3 = SellerTradeParty.AppendChild(DestDoc.CreateElement("ram:DefinedTradeContact", nsRamstring))
            tmpnode3.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:PersonName", Sachbearbeiter))
            nodeTmp = tmpnode3.AppendChild(DestDoc.CreateElement("ram:TelephoneUniversalCommunication", nsRamstring))
            nodeTmp.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:CompleteNumber", Firmendaten.Telefon))
            nodeTmp = tmpnode3.AppendChild(DestDoc.CreateElement("ram:EmailURIUniversalCommunication", nsRamstring))
            nodeTmp.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:URIID", Firmendaten.eMail))
        End If

        AddresseNode = DestDoc.CreateElement("ram:PostalTradeAddress", nsRamstring)
        SellerTradeParty.AppendChild(AddresseNode)
        'Adressdaten Verkäufer hinzufügen
        clsZUGFeRD_Tools.EigeneFirmendatenToAdrNode(AddresseNode)

        ' Unlike AddToDocument, both registrations can be written here: the tax number under "FC"
        ' first, then the VAT id under "VA".
        If Firmendaten.Steuernummer <> "" Then
            'Bei Unternehmen mit Sitz/Geschäftsleitung in Deutschland
            'ist eine Steuernummer erforderlich.

            SellerTradeParty.AppendChild(clsXMLObjectPropertyConnector.CreateNode(DestDoc, "ram:SpecifiedTaxRegistration",
                                                                                  clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(AddresseNode.OwnerDocument, "ram:ID", Firmendaten.Steuernummer), "schemeID", "FC")))
        End If
        If Firmendaten.UStIdNr <> "" Then

            SellerTradeParty.AppendChild(clsXMLObjectPropertyConnector.CreateNode(DestDoc, "ram:SpecifiedTaxRegistration",
                                                                                  clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(AddresseNode.OwnerDocument, "ram:ID", Firmendaten.UStIdNr), "schemeID", "VA")))
        End If

        ' The buyer is always Adresse1. Only ID and Name are written here, and
        ' Adresse1.AddToZUGFeRDDocument appends the remaining address data in the 2.1 layout.
        BuyerTradeParty.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:ID", Adresse1.Nummer))
        BuyerTradeParty.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:Name", Adresse1.Name1))
        Adresse1.AddToZUGFeRDDocument(BuyerTradeParty, IZUGFeRDErzeugung.Variante.ZUGFeRD2_1)

        Dim objAdr3 As clsRegieAdresse
        objAdr3 = ZUGFeRD_ShipToAdresse()
        Dim DeliveryAgreementNode As XmlNode = DestDoc.GetElementsByTagName("ram:ApplicableHeaderTradeDelivery").Item(0)
        ' A ship-to party is added only when ZUGFeRD_ShipToAdresse found a distinct delivery
        ' address and that address reports itself valid for XRechnung. Otherwise the delivery
        ' section gets no ShipToTradeParty.
        If objAdr3 IsNot Nothing AndAlso objAdr3.GueltigeXRechnung_Adresse Then
            'Versand-Lieferadresse nur dann eintragen, wenn es eine andere als die eigentliche Rechnungsadresse ist
            Dim shipToTradeParty = DeliveryAgreementNode.AppendChild(DestDoc.CreateElement("ram:ShipToTradeParty", nsRamstring))
            ' The name combines a fixed prefix, the address number, a line break and the search
            ' name, for example "Lieferung an : 205", a newline, then the Suchname.
            Dim shipToTradePartyString As String = "Lieferung an : " & objAdr3.Nummer & vbNewLine & objAdr3.Suchname

            shipToTradeParty.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:ID", objAdr3.Nummer))
            shipToTradeParty.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "ram:Name", shipToTradePartyString))
            objAdr3.AddToZUGFeRDDocument(shipToTradeParty, IZUGFeRDErzeugung.Variante.ZUGFeRD2_1)
        End If
        ' The service date follows the same rule as the order date: it must have a value after the
        ' cutoff. It is written as eight digits, year, month and day, under the udt prefix.
        If ALeistungsdatum.HasValue AndAlso ALeistungsdatum > #12/31/1899# Then
            Dim ActualDeliverySupplyChainEventNode As XmlNode = DeliveryAgreementNode.AppendChild(DestDoc.CreateElement("ram:ActualDeliverySupplyChainEvent", nsRamstring))
            Dim OccurrenceDateTimeNode As XmlNode = ActualDeliverySupplyChainEventNode.AppendChild(DestDoc.CreateElement("ram:OccurrenceDateTime", nsRamstring))
            Dim nodeFormat As XmlNode = clsXMLObjectPropertyConnector.CreateTextNode(DestDoc, "udt:DateTimeString", Format(ALeistungsdatum, "yyyyMMdd"))
            clsXMLObjectPropertyConnector.SetAttribute(nodeFormat, "format", "102")
            OccurrenceDateTimeNode.AppendChild(nodeFormat)
        End If
    End Sub

#End Region 'Enguß

#Region "Projektlisten neu einlesen"

    ''' <summary>
    ''' Overridable with an empty body, so calling it on this class does nothing.
    ''' </summary>
    Public Overridable Sub ProjektAuswahllisteReload()
    End Sub

    ''' <summary>
    ''' Only sets the flag to True and triggers no reload itself.
    ''' </summary>
    Public Sub SetProjektAuswahllisteReload()
        blnProjektAuswahllisteReload = True
    End Sub

#End Region 'Projektlisten neu einlesen

#Region "Eigenschaften"

    ''' <summary>
    ''' Created on first access and then reused, one instance per order object.
    ''' </summary>
    Public ReadOnly Property ProjektRegieVorgaben As clsVorgaben Implements IProjektRegieVorgang.projektRegieVorgaben
        Get
            If objProjektRegieVorgaben Is Nothing Then
                objProjektRegieVorgaben = New clsVorgaben
            End If
            Return objProjektRegieVorgaben
        End Get
    End Property

    ''' <summary>
    ''' The comparison is case-insensitive under Option Compare Text.
    ''' </summary>
    Public Function KalkulationArt_Zuschlaggruppen() As Boolean Implements IProjektRegieVorgang.KalkulationArt_Zuschlaggruppen
        Return Kalkulation_DataNorm_Art = "Zuschlagsgruppen"
    End Function

    ''' <summary>
    ''' Shared across all instances: the first access from any order creates the settings object,
    ''' and every later access returns that same object.
    ''' </summary>
    Public Shared ReadOnly Property GlobaleVorgaben As clsVorgaben
        Get
            If objGlobaleVorgaben Is Nothing Then
                objGlobaleVorgaben = New clsVorgaben
            End If
            Return objGlobaleVorgaben
        End Get
    End Property
    Public Property VorgangArt As Byte Implements IProjektRegieVorgang.VorgangArt

    Public ReadOnly Property GoDBGesperrt() As Boolean Implements IProjektRegieVorgang.GoDBGesperrt
        Get
            ' Any one of three numbers can lock the order: the invoice, the current credit note or
            ' the project order it was billed with. AndAlso binds tighter than OrElse, so each
            ' lookup runs only when its number is non-empty, and empty numbers never reach
            ' DebitorBase.
            If RechnungNr <> "" AndAlso DebitorBase.IsGoBDGesperrt(RechnungNr, "") OrElse
                    AktGutschriftNr <> "" AndAlso DebitorBase.IsGoBDGesperrt(AktGutschriftNr, "") OrElse
                    AbgerechnetMitProjektauftragSonstKey <> "" AndAlso DebitorBase.IsGoBDGesperrt(AbgerechnetMitProjektauftragSonstKey, "") Then
                Return True
            Else
                Return False
            End If

        End Get
    End Property

#End Region 'Eigenschaften

#Region "Bemerkungen Tabellenadapter"

    Public ReadOnly Property TableBemerkungen As clsRegieblatt.Kleinteil_BemerkungDataTable
        Get
            ' Loaded once using the AuftragNr current at first access. Later changes to AuftragNr
            ' do not reload the table, and edits stay in memory until SaveChangesBemerkungen is
            ' called.
            If objDTBemerkungen Is Nothing Then
                Using objDTAdapter As New Kleinteil_BemerkungTableAdapter
                    objDTBemerkungen = objDTAdapter.GetDataByAuftragNr(AuftragNr)
                End Using
            End If

            Return objDTBemerkungen
        End Get
    End Property
    Public Sub SaveChangesBemerkungen()
        ' If the table was never read through TableBemerkungen, nothing is saved and no adapter is
        ' created.
        If Not objDTBemerkungen Is Nothing Then
            Using objDTAdapter As New Kleinteil_BemerkungTableAdapter

                objDTAdapter.Update(objDTBemerkungen)
            End Using

        End If

    End Sub

#End Region 'Bemerkungen Tabellenadapter

#Region "Init-Eigenschaften"


    ''' <summary>
    ''' Defaults to True, while ArtikelOhneLohnMinutenUebernehmen defaults to False.
    ''' </summary>
    Public Property AdressenSofortLaden As Boolean = True
    Public Property ArtikelOhneLohnMinutenUebernehmen As Boolean

#End Region

#Region "Timedaten-Infos"

    Public Property AktSuchHKZ As String Implements IProjektRegieVorgang.AktSuchHKZ
        Get
            Return strAktSuchHKZ
        End Get
        Set(value As String)
            strAktSuchHKZ = value
            PropertyChanged("AktSuchHKZ")
        End Set
    End Property
    ''' <summary>
    ''' Resolves a dealer code to its name and caches the result in objColHändler under the key "K"
    ''' plus the code. Empty input returns "" and "ALL" returns a fixed label without a lookup. A
    ''' missing key throws, which is caught: the name is then read from the database and added to
    ''' the cache. Unknown codes are cached as "", so each code is queried at most once.
    ''' </summary>
    Public Function Händlername(ByVal HKZ As String) As String
        Dim tmpHändler As String = ""
        If HKZ <> "" Then
            Try
                If HKZ = "ALL" Then
                    Return "Alle Händler"
                End If
                tmpHändler = objColHändler("K" & HKZ)
            Catch ex As Exception
                ' Single quotes are doubled so the code can be embedded in the SQL criterion, and
                ' a Nothing result becomes "" before it is cached.
                tmpHändler = SqlConnect.DLookUp("Name", "Händler", "Nummer='" & Replace(HKZ, "'", "''") & "'")
                If tmpHändler Is Nothing Then
                    tmpHändler = ""
                End If
                objColHändler.Add(tmpHändler, "K" & HKZ)
            End Try
        End If
        Return tmpHändler
    End Function

    ''' <summary>
    ''' Shown as "code name", for example "12 Name", or as the bare label for "ALL". Any exception
    ''' yields "". The setter ignores the value, so the property can only be read.
    ''' </summary>
    Public Property AnzeigeSuchHaendler As String
        Get
            Try
                If AktSuchHKZ = "ALL" Then
                    Return Händlername(AktSuchHKZ)
                Else
                    Return AktSuchHKZ & " " & Händlername(AktSuchHKZ)
                End If
            Catch ex As Exception
                Return ""
            End Try
        End Get
        Set(value As String)
            ' Nichts zu tun
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Stored directly on RegieDaten.Nummer, with no separate field on this object.
    ''' </summary>
    Public Property AuftragNr As String Implements IProjektRegieVorgang.AuftragNr
        Get
            Return RegieDaten.Nummer
        End Get
        Set(ByVal value As String)
            RegieDaten.Nummer = value
            PropertyChanged("AuftragNr")
        End Set
    End Property

    ''' <summary>
    ''' der Status des Auftrags hat sich geändert. Die Felder sollten in den Eingabemasken aktualisiert werden
    ''' </summary>
    ''' <param name="AuftragStatusNeu"></param>
    ''' <remarks></remarks>
    Public Sub AuftragStatusUpdate(ByVal AuftragStatusAlt As TypAuftragStatus, ByVal AuftragStatusNeu As TypAuftragStatus)
        Try
            ' dblWechselkurs is reset to -1 before the event handlers run. Any exception,
            ' including one from a handler, is only printed to the debug output, so a failing
            ' handler does not stop the status change.
            dblWechselkurs = -1
            RaiseEvent AuftragStatusGewechselt(AuftragStatusAlt, AuftragStatusNeu)
            PropertyChanged("Sachbearbeiter")
            PropertyChanged("Wechselkurs")
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Setting the current value does nothing. Otherwise the old status is captured first, because
    ''' later steps compare against it and pass it to AuftragStatusUpdate.
    ''' </summary>
    Public Property AuftragStatus As TypAuftragStatus
        Get
            Return RegieDaten.Art
        End Get
        Set(value As TypAuftragStatus)
            Dim StatusAlt As TypAuftragStatus = AuftragStatus
            If RegieDaten.Art <> value Then

                RegieDaten.Art = value
                ' When automatic SonstKey numbering is enabled and none is shown yet, a number is
                ' taken from the number range that fits the new status. NurVorschlag is cleared
                ' before NeueBelegNummer is read. If no range object exists, the SonstKey stays
                ' empty.
                If clsRegieauftrag.GlobaleVorgaben.Regie_SonstKeyAutomatisch AndAlso AnzeigeSonstKey = "" Then
                    'den neuen SonstKey-Vorschlag abrufen
                    Dim objNr As Nummernkreise = evrovanRegieauftrag.GetCorrectSonstKeyNummernkreisObject(AuftragStatus)
                    If objNr IsNot Nothing Then
                        objNr.NurVorschlag = False
                        AnzeigeSonstKey = objNr.NeueBelegNummer
                    End If
                End If

                ' The configured ABA status is applied only for unbooked fixed, Regie and pinboard
                ' orders, and only when the setting is non-empty.
                If (RegieDaten.Art = TypAuftragStatus.ungebuchter_Festauftrag OrElse RegieDaten.Art = TypAuftragStatus.Regieauftrag) OrElse RegieDaten.Art = TypAuftragStatus.Pinnwand_Auftrag Then
                    If clsRegieauftrag.GlobaleVorgaben.REGIE_ABAStatus <> "" Then
                        RegieDaten.ABA_Status = clsRegieauftrag.GlobaleVorgaben.REGIE_ABAStatus
                    End If

                    ' When such an order comes from a booked spontaneous or fixed status and the
                    ' setting allows it, a new position with quantity 1 is appended. Its long text
                    ' is built from the order's appointment texts.
                    If (StatusAlt = TypAuftragStatus.gebuchter_Spontanauftrag _
                        OrElse StatusAlt = TypAuftragStatus.gebuchter_Festauftrag) _
                        AndAlso GlobaleVorgaben.REGIE_ABANachRechnungÜberCFG Then


                        Dim tmpPos = CType(Positionen.CreatePosition(True), clsKleinteilElementeEntity)
                        tmpPos.Langtext = evrovanRegieauftrag.TerminTexteAufbauen(AuftragNr, Nothing)
                        tmpPos.Menge = 1

                        Positionen.Add(tmpPos)
                    End If
                End If

                ' Notifications are raised after all state changes, so bound fields read the final
                ' status and SonstKey.
                PropertyChanged("AuftragStatus")
                PropertyChanged("AuftragStatusNr")
                PropertyChanged("AnzeigeSonstKey")

                AuftragStatusUpdate(StatusAlt, intAuftragStatus)

                ' The counter-account is overwritten only when one exists for the VAT print mode
                ' and new status. Otherwise the previous Gegenkonto is kept.
                If evrovanRegieauftrag.GetRegieGegenKonto(RegieDaten.MwstDruck, RegieDaten.Art) <> "" Then
                    Gegenkonto = evrovanRegieauftrag.GetRegieGegenKonto(RegieDaten.MwstDruck, RegieDaten.Art)
                End If


            End If
        End Set
    End Property

End Class
