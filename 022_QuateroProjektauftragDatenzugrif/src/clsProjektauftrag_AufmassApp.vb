' Handles the XML exchange between an order and the measurement app, plus lookups for print dates
' and temporary invoice numbers. ExportAufmassAppToXML writes a quatero/system/Vorgaenge file with
' a single Projektauftrag element, using the type-1 export definition. ImportXML reads such a file
' back for the matching order. It first creates new positions, then measurement sheets, and then
' stamps the system node as processed so the same file is not imported twice. The send history is
' stored as extra order data and loaded lazily through a marker value. With Option Compare Text,
' every string comparison here ignores case, including the > on invoice numbers and the
' element-name checks.
Option Compare Text
Imports System.Xml
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis
Imports evrovanProjektauftrag = Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_DataTableAdapters
Imports evrovanProjektauftragSonstigeDaten = Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftragSonstigeDaten
Imports evrovanART = Quatero.Projektauftrag.Datenzugriff.evrovanArtikel
Imports evrovanART_Modelle = Quatero.Projektauftrag.Datenzugriff.evrovanArtikelModelle
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

Partial Public Class clsProjektauftrag
    Inherits Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling
    Implements IProjektRegieVorgang, quatero.Druckengine.Interfaces.IZUGFeRDErzeugung, IDisposable, Quatero.Basis.Interfaces.IZUGFeRD_DateianhangVerarbeitung

    ''' <summary>
    ''' Returns the next temporary invoice number. It finds the largest number for which
    ''' IsTempSonstKey is true, using a plain string comparison that gives the right order only
    ''' while all numbers share one fixed width. It then passes characters 5 to 7 (the part after
    ''' the four-character prefix) to IncString. For example, if "Ohne004" is the largest, "004"
    ''' goes to IncString. If no temporary number exists, the result is "Ohne001".
    ''' </summary>
    Public Function GetTemporäreABRechnungNr() As String
        Dim result As String = ""
        For Each AbrModel As clsABRechnungModel In ListeABRechnungen
            If evrovanProjektauftrag.IsTempSonstKey(AbrModel.RechnungNr) AndAlso AbrModel.RechnungNr > result Then
                result = AbrModel.RechnungNr
            End If
        Next
        If result <> "" Then
            Return "Ohne" & Basis.Datentypen.UtilString.IncString(Mid(result, 5, 3))
        Else
            Return "Ohne" & "001"
        End If
    End Function

    ''' <summary>
    ''' Empty hook in this class that derived classes can override. It receives whether a quantity
    ''' exists, along with the affected position.
    ''' </summary>
    Public Overridable Sub AfterAufmassMengenUpdate(MengeVorhanden As Boolean, P As clsAuftragPosition)

    End Sub

    ''' <summary>
    ''' Allows the import only while the system node carries neither processed attribute. ImportXML
    ''' writes both attributes after a successful import, so once the file has been saved again,
    ''' importing it a second time is skipped.
    ''' </summary>
    Protected Overridable Function CanImportAufmassXML(XMLNodeSystem As XmlNode, Dateiname As String) As Boolean
        Return clsXMLObjectPropertyConnector.GetXmlAttribute(XMLNodeSystem, "VerarbeitetAm") Is Nothing AndAlso
                clsXMLObjectPropertyConnector.GetXmlAttribute(XMLNodeSystem, "VerarbeitetDurch") Is Nothing
    End Function

    ''' <summary>
    ''' Empty hook that ImportXML calls only after the processed file has been written back
    ''' successfully. It receives the collection of sheets that were created.
    ''' </summary>
    Public Overridable Sub AfterAufmassAppImport(AngelegteBlätter As Collection)
    End Sub

    ''' <summary>
    ''' Reading the property on this line first loads the stored history if it is not yet loaded.
    ''' This makes the new entry get appended to the existing text instead of replacing it. A line
    ''' break is added only between entries.
    ''' </summary>
    Public Sub SetAuftragAnAufmassAppGesendet()
        If AufmassAppSendeHistorie <> "" Then
            strAufmassAppSendeHistorie &= vbCrLf
        End If
        ' Each entry is the current time in dd.MM.yyyy HH:mm format followed by the current user's
        ' name.
        strAufmassAppSendeHistorie &= Format(Date.Now, "dd.MM.yyyy HH:mm") & " " & ZugriffRecht.GetCurrentUserName()
        ' The whole accumulated history is saved as this order's extra data entry for the app send
        ' date, and then a property change is raised so bound views refresh.
        evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon(), Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AufmassAppSendeDatum, strAufmassAppSendeHistorie, "", 0, False)
        PropertyChanged("AufmassAppSendeHistorie", False)
    End Sub

    Public ReadOnly Property AufmassAppSendeHistorie As String
        Get
            ' The field holds "nix" until the history has been read once. While it has that value,
            ' the stored text for this order is loaded before being returned, so later reads do
            ' not hit storage again.
            If strAufmassAppSendeHistorie = "nix" Then
                evrovanProjektauftragSonstigeDaten.AuftragLoadSonstigeDaten(Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AufmassAppSendeDatum, strAufmassAppSendeHistorie, "", 0, "", False, False)
            End If
            Return strAufmassAppSendeHistorie
        End Get
    End Property

    ''' <summary>
    ''' Imports a measurement-app file into this order. If the file cannot be loaded, the error
    ''' message is added to MeldungsTexte and the method returns False. Any exception during
    ''' processing adds "ungültige XML Datei" and also returns False. Otherwise it returns True,
    ''' even when no Vorgang matched this order.
    ''' </summary>
    Public Function ImportXML(AbsenderID As Integer, Dateiname As String, ByRef MeldungsTexte As Collection(Of String)) As Boolean

        Dim xmldoc As New XmlDocument()
        Dim Node As XmlNode
        Dim SystemNode As XmlNode
        Dim VorgaengeNode As XmlNode
        ' The start time is taken before loading. It is later written as VerarbeitetAm and used to
        ' compute VerarbeitetDauer.
        Dim lastDate As Date = DateTime.Now

        If MeldungsTexte Is Nothing Then
            MeldungsTexte = New Collection(Of String)
        End If
        Try
            xmldoc.Load(Dateiname)
        Catch ex As exception
            MeldungsTexte.Add(ex.Message)
            Return False
        End Try
        ' Pending changes are saved before the import, so the imported positions and sheets are
        ' built on the stored state.
        SaveChanges()
        Try
            ' A missing quatero, system or Vorgaenge element raises an exception that is caught
            ' below and reported as an invalid file.
            VorgaengeNode = xmldoc.Item("quatero")
            SystemNode = VorgaengeNode.Item("system")
            VorgaengeNode = VorgaengeNode.Item("Vorgaenge")
            For Each Node In VorgaengeNode
                ' The EXPID attribute of the system node selects the import path for every
                ' Vorgang. Type 1 copies the node straight into this object. Type 2 merges
                ' positions and sheets. Any other value imports nothing.
                Select Case clsXMLObjectPropertyConnector.GetAttribute(SystemNode, "EXPID", "")
                    Case "1" 'Export über Snapshot!!!!!
                        CopyFrom(Node)
                    Case "2" 'Export über Connector
                        ' The Vorgang must carry an AuftragNr element. If it is missing, the
                        ' exception is caught below and the whole file is reported as invalid.
                        If Node("AuftragNr").InnerText = AuftragNr Then 'passt das Bauprojekt??
                            If CanImportAufmassXML(SystemNode, Dateiname) Then
                                Dim AngelegteBlätter As Collection = Nothing
                                Dim AuftragspositionenNode As XmlNode
                                Dim AufmassAppSnapShotDatumStr As String
                                Dim AufmassAppSnapShotDatum As Date = #1/1/1900#

                                ' New positions go into the order-confirmation position list
                                ' before the sheets are imported, so the sheets can refer to them.
                                PositionenZuStatus(evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung, "", False).ImportAngelegteFromAufmaßApp(AbsenderID, Node("Auftragspositionen")) 'neue Positionen zuerst anlegen

                                ' The first GesendetAm element under the root that parses as a
                                ' date becomes the snapshot date. If none parses, the date stays
                                ' at 1/1/1900.
                                AufmassAppSnapShotDatum = #1/1/1900#
                                For Each subnode As XmlNode In xmldoc("quatero").ChildNodes 'Datum in die unterschiedlichen Positionen reinspeisen
                                    If subnode.Name = "GesendetAm" Then
                                        AufmassAppSnapShotDatumStr = subnode.InnerText
                                        If (AufmassAppSnapShotDatumStr <> "") AndAlso Date.TryParse(AufmassAppSnapShotDatumStr, AufmassAppSnapShotDatum) Then
                                            Exit For
                                        End If
                                    End If
                                Next

                                'Für jede Aufmassapp Bestätigung des Auftrags ein Aufmaßblatt importieren 
                                AufmassBlaetter.ImportFromAufmassApp(AbsenderID, Node("Aufmaßblätter"), AngelegteBlätter, AufmassAppSnapShotDatum)

                                ' These processed attributes are what CanImportAufmassXML checks
                                ' on the next import.
                                clsXMLObjectPropertyConnector.SetAttribute(SystemNode, "VerarbeitetAm", lastDate)

                                ' The duration is measured in whole seconds from the start of this
                                ' call, so it also includes loading the file and importing
                                ' positions and sheets.
                                clsXMLObjectPropertyConnector.SetAttribute(SystemNode, "VerarbeitetDauer", DateDiff(DateInterval.Second, lastDate, DateTime.Now))
                                clsXMLObjectPropertyConnector.SetAttribute(SystemNode, "VerarbeitetDurch", evrovanProjektauftrag.GetCurrentUserName())
                                ' Adds an AngelegteBlaetter element under the system node, with
                                ' one AngelegtesBlatt child per created sheet. Each child links
                                ' the new sheet number to the app's sheet number.
                                AuftragspositionenNode = SystemNode.OwnerDocument.CreateElement("AngelegteBlaetter")
                                Dim BlaetternSelbstNode As XmlNode = SystemNode.AppendChild(AuftragspositionenNode)
                                For Each AngelegteBlatt As Object In AngelegteBlätter
                                    AuftragspositionenNode = SystemNode.OwnerDocument.CreateElement("AngelegtesBlatt")
                                    clsXMLObjectPropertyConnector.SetAttribute(AuftragspositionenNode, "BlattNr", AngelegteBlatt(0).BlattNr)
                                    clsXMLObjectPropertyConnector.SetAttribute(AuftragspositionenNode, "BlattNrAufmassApp", AngelegteBlatt(1))
                                    BlaetternSelbstNode.AppendChild(AuftragspositionenNode)
                                Next
                                BlaetternSelbstNode = Nothing
                                Try
                                    ' The file is overwritten in place. If saving fails, a message
                                    ' box is shown, the hook is skipped and the method still
                                    ' returns True.
                                    xmldoc.Save(Dateiname)
                                    AfterAufmassAppImport(AngelegteBlätter)
                                Catch ex As Exception
                                    MsgBox(ex.Message)
                                End Try

                            End If
                        End If
                End Select
            Next
        Catch ex As exception
            MeldungsTexte.Add("ungültige XML Datei")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Wird eine Xml Datei importiert, deren Auftragnr und Bauprojekt mit diesem Projektauftrag übereinstimmen, so wird sie importiert
    ''' </summary>
    Public Function ImportXMLAsAufmassApp(Dateiname As String, ByRef MeldungsTexte As Collection(Of String)) As Boolean

        ' Imports a type-1 file. The Projektauftrag it contains is imported into the order named
        ' by its AuftragNr element, and Vorgänge with an empty AuftragNr are ignored.
        Dim xmldoc As New XmlDocument()
        Dim Node As XmlNode
        Dim SystemNode As XmlNode
        Dim VorgaengeNode As XmlNode
        Dim lastDate As Date = DateTime.Now

        If MeldungsTexte Is Nothing Then
            MeldungsTexte = New Collection(Of String)
        End If
        Try
            xmldoc.Load(Dateiname)
        Catch ex As exception
            MeldungsTexte.Add(ex.Message)
            Return False
        End Try
        ' Saves pending changes first, as ImportXML does.
        SaveChanges()
        Try
            VorgaengeNode = xmldoc.Item("quatero")
            SystemNode = VorgaengeNode.Item("system")
            VorgaengeNode = VorgaengeNode.Item("Vorgaenge")
            For Each Node In VorgaengeNode
                ' Only EXPID "1" is handled here. Vorgänge of other types are skipped silently.
                Select Case clsXMLObjectPropertyConnector.GetAttribute(SystemNode, "EXPID", "")
                    Case "1"
                        If Not Node Is Nothing Then
                            If Node.Name = "Projektauftrag" Then 'passt das Bauprojekt??
                                Dim strBauprojekt As String
                                strBauprojekt = clsXMLObjectPropertyConnector.GetInnerText(Node("AuftragNr"), "")
                                If strBauprojekt <> "" Then
                                    If AuftragNr = strBauprojekt Then
                                        ImportXMLAsAufmassApp(Dateiname, MeldungsTexte)
                                    Else
                                        ' For a different order number, a new model is created.
                                        ' The order is created first with order-confirmation
                                        ' status if it does not exist yet. The model is then
                                        ' loaded with that number, and the same file is imported
                                        ' through it.
                                        Dim F1 As clsProjektauftrag = CreateProjektauftragModel()
                                        xmldoc = Nothing
                                        If Not evrovanProjektauftrag.AuftragExist(strBauprojekt) Then
                                            evrovanProjektauftrag.ProjektauftragAnlegen(strBauprojekt, evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung, 0, "", "")
                                        End If
                                        F1.SetAuftragDaten(strBauprojekt)
                                        F1.ImportXMLAsAufmassApp(Dateiname, MeldungsTexte)
                                    End If
                                End If
                            End If
                        End If
                End Select
            Next
        Catch ex As exception
            MeldungsTexte.Add("ungültige XML Datei")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' überträgt die Aufmaßdaten für die Aufmaß App in eine XML_Datei
    ''' </summary>
    Public Sub ExportAufmassAppToXML(ZielDateiname As String)
        ' Builds the file in the structure that the import methods read: quatero root, system
        ' node, Vorgaenge, and one Projektauftrag element.
        Dim xmldoc As New XmlDocument()

        Dim MeNode As XmlNode
        Dim SystemNode As XmlNode
        Dim VorgaengeNode As XmlNode

        ' Saves first so the exported values match what is stored.
        SaveChanges()

        xmldoc.AppendChild(xmldoc.CreateXmlDeclaration("1.0", "UTF-8", Nothing))
        Dim RootNode As XmlNode = xmldoc.CreateElement("quatero")
        xmldoc.AppendChild(RootNode)
        SystemNode = clsXMLObjectPropertyConnector.AddEvrovanSystemNode(RootNode, 1, 1)
        clsXMLObjectPropertyConnector.SetAttribute(SystemNode, "Ersteller", evrovanProjektauftrag.GetCurrentUserName())
        clsXMLObjectPropertyConnector.SetAttribute(SystemNode, "Sender", evrovanProjektauftrag.GetCurrentUserName())
        ' ts is a compact timestamp in yyMMddHHmmss format.
        clsXMLObjectPropertyConnector.SetAttribute(SystemNode, "ts", Format(Date.Now, "yyMMddHHmmss"))
        VorgaengeNode = xmldoc.CreateElement("Vorgaenge")
        RootNode.AppendChild(VorgaengeNode)
        MeNode = xmldoc.CreateElement("Projektauftrag")
        VorgaengeNode.AppendChild(MeNode)
        ' Definition 1 exports the order with its positions and Aufmaßblätter but without offers
        ' or delivery notes. Save errors are shown in a message box and are not raised to the
        ' caller.
        clsXMLObjectPropertyConnector.DoExport(XMLExportDefinition(1), MeNode)
        ' Angebote, LS, .. werden nicht exportiert!!!

        Try
            xmldoc.Save(ZielDateiname)
        Catch ex As exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' One more than the highest app counter the link table holds for this order. It is exported as
    ''' NaechsterFreierZaehler, so the app can continue numbering from there.
    ''' </summary>
    ReadOnly Property AufmassAppNaechsterFreierZaehler As Integer
        Get
            Dim da As New tblAuftrag_Pos_AufmassApp_LinkTableAdapters.Auftrag_Pos_AufmassApp_LinkTableAdapter
            Return Datentypen.UtilInt.NZ(da.GetMaxAppLfdZaehler(AuftragNr)) + 1
        End Get
    End Property

    ''' <summary>
    ''' Lists which properties of this order and of AuftragDaten are exported, each with a default
    ''' value. Where a second name is given, that name is used for the element. The names AuftragNr,
    ''' Auftragspositionen and Aufmaßblätter are read back by ImportXML, so renaming them breaks the
    ''' import.
    ''' </summary>
    Public Overrides Function XMLExportDefinition(Optional Art As Integer = 0) As Collection(Of clsXMLObjectPropertyConnector)
        XMLExportDefinition = New Collection(Of clsXMLObjectPropertyConnector)
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(Me, "AuftragNr", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(Me, "AuftragStatus", 0))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(Me, "MWST", "MWSt", 0))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(Me, "LetzteAenderung", "LetztÄnderung", #1/1/1900#))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(Me, "AnlageDatum", "Anlagedatum", #1/1/1900#))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(Me, "AufmassAppNaechsterFreierZaehler", "NaechsterFreierZaehler", 1))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(Me, "MWSTSaetze", "MWSTSaetze", Nothing))

        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "KURZLANG", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "VERGAG", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "DVNRAG", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "BIETERAG", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "VERGAN", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "DVNRAN", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "OZMASKE", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "LVBEZ", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "LVDATUM", #1/1/1900#))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "DATZUS", #1/1/1900#))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "PROBEZ", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "AGBEZ", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "ANBEZ", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "ANZEP", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "KOSTENNR", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "LOKALIT", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "LOKALNR", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "DATUMGAEB", #1/1/1900#))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "LBKE", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "WAEKU", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "WAEBEZ", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "UST", 0))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "Bemerkung", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "Hauswährung", "HW", 1))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "Druckwährung", "DW", 1))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "AngebotNr", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "Gewerk", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(Me, "SachbearbeiterStatusAuftrag", "Sachbearbeiter", ""))

        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "Anzeige_AuftragNr", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "Bauleiter", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "Verkäufer", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "Konto", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "ErfassDatum", #1/1/1900#))

        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "ZuHänden_Kunde", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "ZuHänden_Anschrift", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "ExterneBemerkung", ""))

        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "LVBereich1", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "LVBereich2", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "LVBereich3", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "LVBereich4", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "LVBereich5", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "UnterpositionenDrucken", False))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "VertretenDurch_Kunde", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "VertretenDurch_Anschrift", ""))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "InAuftragGewechselt", #1/1/1900#))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "Wechselkurs", 0.0))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(AuftragDaten, "WechselkursPJWährung", 0.0))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(Me, "Adresse1", Nothing))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(Me, "Adresse2", Nothing))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(Me, "Adresse3", Nothing))
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(Me, "Adresse4", Nothing))
        ' Offers and delivery notes are included only for Art 0. Art 1 adds the Aufmaßblätter
        ' instead. Any other value exports neither.
        If Art = 0 Then
            XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(Me, "ListeAngebote", "Angebote", Nothing))
        End If
        ' The positions are taken from the order-confirmation list, the same list that ImportXML
        ' adds new positions to.
        XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(PositionenZuStatus(evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung, "", False), "", "Auftragspositionen", Nothing))

        If (Art = 0) Then
            XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(Me, "ListeLieferscheine", "Lieferscheine", Nothing))
        ElseIf (Art = 1) Then 'Export als Aufmaßblatt
            XMLExportDefinition.Add(New clsXMLObjectPropertyConnector(Me.AufmassBlaetter, "", "Aufmaßblätter", Nothing))
        End If
    End Function


    Public Overrides Sub CopyTo(Ziel As XmlNode)
        ' A full copy always uses definition 0, which includes offers and delivery notes.
        clsXMLObjectPropertyConnector.DoExport(XMLExportDefinition(0), Ziel)
    End Sub

    ''' <summary>
    ''' Returns the given order number unchanged. Derived classes can override it to map a different
    ''' target number.
    ''' </summary>
    Protected Overridable Function GetZielAuftragNr(ZielAuftragNr As String) As String
        Return ZielAuftragNr
    End Function

    ''' <summary>
    ''' Searches only the rows already cached and returns the first one whose status and number both
    ''' match. It returns Nothing if there is no match and, unlike GetDruckdatum, never reloads the
    ''' cache.
    ''' </summary>
    Public Function GetDruckdatumRow(AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, SonstKey As String) As tblAuftrag_Druckdatum.Auftrag_DruckdatumRow
        For Each DruckdatumRow As tblAuftrag_Druckdatum.Auftrag_DruckdatumRow In DTDruckdatum
            If DruckdatumRow.Status = AuftragStatus AndAlso DruckdatumRow.Nummer = SonstKey Then
                Return DruckdatumRow
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Looks up the print date in three steps: first the cached rows, then freshly loaded rows,
    ''' then for offers a match by offer number. MengeAusAufmass is set to True only when the
    ''' matching row has MengeAus = 3. If nothing matches, it returns 1/1/1900 and False.
    ''' </summary>
    Public Function GetDruckdatum(AuftragStatus As evrovanProjektauftrag.TypAuftragStatus, SonstKey As String, Optional ByRef MengeAusAufmass As Boolean = False) As Date
        Dim AnzahlStatus As Integer = 0
        For Each DruckdatumRow As tblAuftrag_Druckdatum.Auftrag_DruckdatumRow In DTDruckdatum.Rows
            ' A row matches on number, unless SonstKeyRelevant reports that the number does not
            ' matter for this status. In that case the first row with the status wins. For
            ' example, for status Angebot with key "A2", when only one offer is possible, any
            ' offer row is returned. The count of rows with this status is taken from the cache
            ' before the reload.
            If DruckdatumRow.Status = AuftragStatus Then
                AnzahlStatus += 1
                If DruckdatumRow.Nummer = SonstKey OrElse Not evrovanProjektauftrag.SonstKeyRelevant(AuftragStatus, MehrereAngeboteMöglich) Then
                    MengeAusAufmass = (DruckdatumRow.MengeAus = 3)
                    Return DruckdatumRow.DruckDatum
                End If
            End If
        Next

        Using da As New tblAuftrag_DruckdatumTableAdapters.Auftrag_DruckdatumTableAdapter
            ' Nothing matched in the cache, so the rows for this order are read from the database
            ' into DTDruckdatum and searched again.
            da.FillByAuftragNr(DTDruckdatum, AuftragNr)
        End Using

        For Each DruckdatumRow As tblAuftrag_Druckdatum.Auftrag_DruckdatumRow In DTDruckdatum.Rows
            If DruckdatumRow.Status = AuftragStatus AndAlso (DruckdatumRow.Nummer = SonstKey OrElse Not evrovanProjektauftrag.SonstKeyRelevant(AuftragStatus, MehrereAngeboteMöglich)) Then
                MengeAusAufmass = (DruckdatumRow.MengeAus = 3)
                Return DruckdatumRow.DruckDatum
            End If
        Next

        ' Last attempt, used only for offers when the cache held exactly one offer row. The offer
        ' is resolved through GetAngebot(SonstKey), and its non-empty AngebotNr is compared with
        ' the row numbers.
        If AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAngebot AndAlso AnzahlStatus = 1 Then
            Dim Angebot As clsAngebotModel = GetAngebot(SonstKey)
            If Angebot IsNot Nothing Then
                For Each DruckdatumRow As tblAuftrag_Druckdatum.Auftrag_DruckdatumRow In DTDruckdatum.Rows
                    If DruckdatumRow.Status = AuftragStatus AndAlso DruckdatumRow.Nummer <> "" AndAlso DruckdatumRow.Nummer = Angebot.AngebotNr Then
                        MengeAusAufmass = (DruckdatumRow.MengeAus = 3)
                        Return DruckdatumRow.DruckDatum
                    End If
                Next
            End If
        End If

        ' 1/1/1900 marks "no print date", matching the date default used in the export definition.
        MengeAusAufmass = False
        Return #1/1/1900#
    End Function

End Class
