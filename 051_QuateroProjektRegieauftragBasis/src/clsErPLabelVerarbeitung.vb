' Turns an incoming XML heating-label message into stored records and pending article updates.
' EmpfangenenErPLabelVerarbeiten reads the evrovan container and saves one head row. It writes any
' embedded Base64 PDFs to a folder chosen by origin and order number, then saves one detail row
' per Position element before passing both tables to the derived class's
' ErPDatenInVorgangUebernehmen. Two collections carry state between calls: articles whose master
' data must be adjusted, which ArtikelAktualisieren writes back, and created positions kept for
' later deletion. Option Compare Text makes every string = and <> here case-insensitive, so "p"
' selects the same folder as "P".
Option Compare Text

Imports Quatero.CFG.Service
Imports Quatero.Artikel.Daten.Sätze
Imports Quatero.Artikel.Suchen
Imports Quatero.Lager
Imports Quatero.Basis
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.DataSets.temp_ArtikelhierarchieTableAdapters
Imports Quatero.Basis.Datentypen

''' <summary>
''' Holds the article key (HKZ plus order number) with the label values to write back to that
''' article's master data.
''' </summary>
Public Class clsArtikelHeatinglabelAnzupassen

    Public Property HKZ As String
    Public Property BestellNummer As String
    Public Property Produkttyp As Integer
    Public Property LieferantenID As String
    Public Property Produktnummer As String
    Public Property GTIN As String


    ''' <summary>
    ''' Copies the four label values out of the position data at construction, so later changes to
    ''' HLDaten do not reach this entry.
    ''' </summary>
    Public Sub New(AHKZ As String, ABestellNr As String, HLDaten As clsHeatinglabel_Positionsdaten)
        MyBase.New()
        HKZ = AHKZ
        BestellNummer = ABestellNr
        Produkttyp = HLDaten.Produkttyp
        LieferantenID = HLDaten.LieferantenID
        Produktnummer = HLDaten.Produktnummer
        GTIN = HLDaten.GTIN
    End Sub


End Class

Public MustInherit Class clsErPLabelVerarbeitung

#Region "Verwaltungsklasse"
#Region "zum Anpassen der Stammdaten"
    ''' <summary>
    ''' Stays Nothing until InitAnzupassendeArtikel runs, and is reset to Nothing by
    ''' ArtikelAktualisieren.
    ''' </summary>
    Protected objColAnzupassendeArtikel As ObjectModel.Collection(Of clsArtikelHeatinglabelAnzupassen)
#End Region
#Region "zum Löschen der Positionen der Heizungslabels"
    Protected objColAngelegtePositionen As Collection = New Collection
#End Region

    Friend objDAHLKopf As tblHeizungslabel_KopfTableAdapters.Heizungslabel_KopfTableAdapter = New tblHeizungslabel_KopfTableAdapters.Heizungslabel_KopfTableAdapter
    Public objDTHLKopf As tblHeizungslabel_Kopf.Heizungslabel_KopfDataTable
    Friend objDAHLDetails As tblHeizungslabel_DetailsTableAdapters.Heizungslabel_DetailsTableAdapter = New tblHeizungslabel_DetailsTableAdapters.Heizungslabel_DetailsTableAdapter
    Public objDTHLDetails As tblHeizungslabel_Details.Heizungslabel_DetailsDataTable


    Public MustOverride Sub ErPDatenInVorgangUebernehmen(ByVal DTHLKopf As tblHeizungslabel_Kopf.Heizungslabel_KopfDataTable, ByVal DTHLDetails As tblHeizungslabel_Details.Heizungslabel_DetailsDataTable)

    ''' <summary>
    ''' Returns the same collection object the class fills, so InitAngelegtePositionen also empties
    ''' what callers already hold.
    ''' </summary>
    Public ReadOnly Property AngelegtePositionen As Collection
        Get
            Return objColAngelegtePositionen
        End Get
    End Property

    Public Sub InitAnzupassendeArtikel()
        objColAnzupassendeArtikel = New ObjectModel.Collection(Of clsArtikelHeatinglabelAnzupassen)
    End Sub

    Public Sub InitAngelegtePositionen()
        objColAngelegtePositionen.Clear()
    End Sub

    ''' <summary>
    ''' Call InitAnzupassendeArtikel first, because a For Each over a Nothing collection throws. An
    ''' article already listed with the same HKZ and order number is not added again, compared
    ''' case-insensitively. For example, a second call with "ab" and "12" after "AB" and "12" does
    ''' nothing.
    ''' </summary>
    Public Sub AddAnzupassenderArtikel(ByVal HKZ As String, ByVal BestellNummer As String, ByVal Heatinglabel As clsHeatinglabel_Positionsdaten)

        For Each o As clsArtikelHeatinglabelAnzupassen In objColAnzupassendeArtikel
            If o.HKZ = HKZ AndAlso o.BestellNummer = BestellNummer Then Exit Sub
        Next
        objColAnzupassendeArtikel.Add(New clsArtikelHeatinglabelAnzupassen(HKZ, BestellNummer, Heatinglabel))

    End Sub

    Public Sub AddAngelegtePosition(P As Object)
        objColAngelegtePositionen.Add(P)
    End Sub

    ''' <summary>
    ''' Returns "" when there is no evrovan container, and also when the container has no
    ''' VorgangHerkunft element.
    ''' </summary>
    Public Shared Function ErPLabelHerkunftProg(ByVal XMLString As String) As String
        ' Works only on its arguments and keeps no instance state, so callers can read the origin
        ' before any processing object exists.
        Dim str As String = clsErPLabelVerarbeitung.GetXMLElement(XMLString, "evrovan")
        If str <> "" Then
            Return clsErPLabelVerarbeitung.GetXMLElement(str, "VorgangHerkunft")
        Else
            Return ""
        End If

    End Function

    Private Shared Function GetXMLElement(ByRef XMLString As String, Tag As String, Optional AusSourceEntfernen As Boolean = False) As String
        ' Builds the literal tags "<Tag>" and "</Tag>", so an element written with attributes,
        ' such as <PDF a="1">, is not matched.
        Return UtilString.CutBetweenChar(XMLString, "<" & Tag & ">", "</" & Tag & ">", AusSourceEntfernen)
    End Function

#End Region

    ''' <summary>
    ''' Returns the new HeizungslabelID, or 0 when the XML has no evrovan container, in which case
    ''' nothing is stored.
    ''' </summary>
    Public Overridable Function EmpfangenenErPLabelVerarbeiten(ByVal ProgID As String, ByVal XMLString As String) As Integer

        ' Works on a copy, because later extractions with removal shorten this string in place
        ' through the ByRef parameter.
        Dim strXML As String = XMLString
        Dim strEvrovanContainer As String = clsErPLabelVerarbeitung.GetXMLElement(strXML, "evrovan")

        If strEvrovanContainer <> "" Then

            Dim Herkunftsprogramm As String = GetXMLElement(strEvrovanContainer, "VorgangHerkunft")
            Dim VorgangNr As String = GetXMLElement(strEvrovanContainer, "VorgangNr")
            Dim VorgangSonderkey As String = GetXMLElement(strEvrovanContainer, "VorgangSonstKey")
            ' The element text is converted implicitly to Integer, so it must hold a number.
            Dim VorgangStatus As Integer = GetXMLElement(strEvrovanContainer, "VorgangStatus")
            Dim VorgangSessionID As String = GetXMLElement(strEvrovanContainer, "SessionID")

            Dim strErPLabelContainer As String = GetXMLElement(strEvrovanContainer, "ErPLabel")
            Dim intAnlagenfunktion As Integer = New DataSets.HeatingLabel_Anlagenfunktionen().GetIDFromXMLWert(GetXMLElement(strEvrovanContainer, "Anlagenfunktion"))
            Dim intAnlagentyp As Integer = New DataSets.HeatingLabel_Anlagetypen().GetIDFromXMLWert(GetXMLElement(strEvrovanContainer, "Anlagentyp"))
            Dim intLastrofil As Integer = New DataSets.HeatingLabel_Lastprofile().GetIDFromXMLWert(GetXMLElement(strEvrovanContainer, "Lastprofil"))
            Dim intEinbausituation As Integer = New DataSets.HeatingLabel_Einbausituationen().GetIDFromXMLWert(GetXMLElement(strEvrovanContainer, "Einbausituation"))
            Dim bytProdukttyp As Byte = New DataSets.HeatingLabel_Produkttypen().GetIDFromXMLWert(GetXMLElement(strEvrovanContainer, "Produkttyp"))
            Dim strLieferantVerbundanlage As String = GetXMLElement(strEvrovanContainer, "LieferantVerbundanlage")
            Dim intSolarverwendung As Integer = New DataSets.HeatingLabel_Solarverwendungen().GetIDFromXMLWert(GetXMLElement(strEvrovanContainer, "Solarverwendung"))

            Dim strPositionXML As String
            Dim strHandwerkerPositionsNr As String
            Dim strLieferantenID As String
            Dim strProduktnummer As String
            Dim strGTIN As String
            Dim strHandwerkerUnterPositionsnummer As String
            Dim strHaendlerPositionsnummer As String
            Dim strHaendlerUnterPositionsnummer As String

            Dim intNeueHeatinglabelID As Integer = 0

            ' The new head row is added to this table, and its HeizungslabelID then keys the
            ' detail rows and is the return value.
            objDTHLKopf = objDAHLKopf.GetDataBySessionID("lk")

            Dim drNew As tblHeizungslabel_Kopf.Heizungslabel_KopfRow
            drNew = objDTHLKopf.AddHeizungslabel_KopfRow(ProgID, VorgangSessionID, Herkunftsprogramm, VorgangNr, VorgangStatus, VorgangSonderkey, intAnlagenfunktion, intAnlagentyp, intLastrofil, intEinbausituation, intSolarverwendung, strLieferantVerbundanlage, Date.Now, Date.Now, False)
            objDAHLKopf.Update(objDTHLKopf)

            'PDF-Anlagen kopieren....
            Dim strPDFString As String = GetXMLElement(strXML, "PDF", True)
            Dim strPDFName As String
            Dim StrPDFData As String
            Dim strPDFType As String
            Dim strPDFTargetFolder As String = ""
            If strPDFString <> "" Then
                ' Folder choice example: origin "R" with order "123" gives DatenPfad &
                ' "Regieauftrag\123\FILES\HL". An origin "X" that is neither P nor R gives
                ' "HL_X_Empfang\123\FILES\HL".
                If Herkunftsprogramm = "P" Then
                    strPDFTargetFolder = App.ProgPfad.DatenPfad & "Projektauftrag\" & UtilString.MakeValidFileName(VorgangNr) & "\FILES\HL"
                ElseIf Herkunftsprogramm = "R" Then
                    strPDFTargetFolder = App.ProgPfad.DatenPfad & "Regieauftrag\" & UtilString.MakeValidFileName(VorgangNr) & "\FILES\HL"
                Else
                    strPDFTargetFolder = App.ProgPfad.DatenPfad & "HL_" & UtilString.MakeValidFileName(Herkunftsprogramm) & "_Empfang\" & UtilString.MakeValidFileName(VorgangNr) & "\FILES\HL"
                End If
                If Not IO.Directory.Exists(strPDFTargetFolder) Then
                    IO.Directory.CreateDirectory(strPDFTargetFolder)
                End If
                ' The trailing backslash lets file names be appended directly. It also makes the
                ' prefix check below match only paths inside this folder.
                strPDFTargetFolder = strPDFTargetFolder & "\"
            End If

            While strPDFString <> ""
                ' Name, data and type are cut from strPDFString with removal, so each field is
                ' read from the current PDF element only.
                strPDFName = GetXMLElement(strPDFString, "PDFName", True)
                StrPDFData = GetXMLElement(strPDFString, "PDFData", True)
                strPDFType = GetXMLElement(strPDFString, "PDFType", True)

                ' A PDF element missing any of the three values is skipped without a message.
                If strPDFName <> "" AndAlso StrPDFData <> "" AndAlso strPDFType <> "" Then
                    Dim fsTarget As IO.FileStream = Nothing
                    Dim bwTarget As IO.BinaryWriter = Nothing
                    Dim abPDFContent As Byte() = New Byte() {}
                    Dim blnOK As Boolean = True
                    Try
                        Dim strPDFPath As String = IO.Path.GetFullPath(strPDFTargetFolder & strPDFName)
                        ' Rejects names that resolve outside the target folder. For example,
                        ' "..\a.pdf" resolves to the parent FILES folder, fails the StartsWith
                        ' test and ends in the Fehler 01 message.
                        If Not strPDFPath.StartsWith(IO.Path.GetFullPath(strPDFTargetFolder), StringComparison.OrdinalIgnoreCase) Then
                            Throw New IO.IOException("Der Dateiname '" & strPDFName & "' liegt außerhalb des Zielordners")
                        End If
                        fsTarget = IO.File.Create(strPDFPath, 2048, IO.FileOptions.None)
                        bwTarget = New IO.BinaryWriter(fsTarget)
                    Catch ex As Exception
                        blnOK = False
                        MsgBox("Heatinglabel Fehler 01: " & ex.Message & vbCrLf & "vermutlich kann '" & strPDFTargetFolder & strPDFName & "' nicht erstellt werden")
                    End Try
                    If blnOK Then
                        Try
                            abPDFContent = System.Convert.FromBase64String(StrPDFData)
                        Catch ex As Exception
                            blnOK = False
                            MsgBox("Heatinglabel Fehler 02: " & ex.Message & vbCrLf & "Base64 String kann nicht in PDF Datei gewandelt werden")
                        End Try
                        bwTarget.Write(abPDFContent)
                        bwTarget.Flush()
                        bwTarget.Close()
                        fsTarget.Close()
                    End If
                End If
                strPDFString = GetXMLElement(strXML, "PDF", True)
            End While

            ' Loads the direction "E" details for the new head, so rows added below join that set
            ' and are saved together by Update.
            objDTHLDetails = objDAHLDetails.GetDataByHeizungslabelID_Richtung(drNew.HeizungslabelID, "E")
            While strXML <> ""
                strPositionXML = GetXMLElement(strXML, "Position", True)
                If strPositionXML <> "" Then
                    ' Numbers positions 1, 2, 3 in document order. The number fills two numbering
                    ' columns of each row and is not the returned ID.
                    intNeueHeatinglabelID += 1
                    strHandwerkerPositionsNr = GetXMLElement(strPositionXML, "HanderwerkerPositionsNr")
                    strLieferantenID = GetXMLElement(strPositionXML, "LieferantenID")
                    strProduktnummer = GetXMLElement(strPositionXML, "Produktnummer")
                    ' The per-position product type replaces the container-level value read
                    ' earlier.
                    bytProdukttyp = New DataSets.HeatingLabel_Produkttypen().GetIDFromXMLWert(GetXMLElement(strPositionXML, "Produkttype"))
                    strHandwerkerPositionsNr = GetXMLElement(strPositionXML, "HandwerkerPositionsNr")
                    strHandwerkerUnterPositionsnummer = GetXMLElement(strPositionXML, "HandwerkerUnterPositionsNr")
                    strHaendlerPositionsnummer = GetXMLElement(strPositionXML, "HaendlerPositionsNr")
                    strHaendlerUnterPositionsnummer = GetXMLElement(strPositionXML, "HaendlerUnterPositionsNr")
                    strGTIN = GetXMLElement(strPositionXML, "GTIN")
                    Dim bytStatus As Byte = New DataSets.HeatingLabel_Status().GetIDFromXMLWert(GetXMLElement(strPositionXML, "Status"))

                    objDTHLDetails.AddHeizungslabel_DetailsRow(drNew.HeizungslabelID, "E", intNeueHeatinglabelID, intNeueHeatinglabelID, 0, 0, strHandwerkerPositionsNr, strHandwerkerUnterPositionsnummer, "", "", "", "", 1, 1, GetXMLElement(strPositionXML, "Kurztext"), GetXMLElement(strPositionXML, "Kurztext"), strHaendlerPositionsnummer, strHaendlerUnterPositionsnummer, bytProdukttyp, bytStatus, strLieferantenID, strGTIN, strProduktnummer, 0, "", False, False, False, False, False)
                Else
                    ' Clearing strXML ends the loop at the first missing Position element.
                    strXML = ""
                End If

            End While
            objDAHLDetails.Update(objDTHLDetails)

            ' Runs after both tables are saved, so the derived class receives rows that already
            ' carry the head's ID.
            ErPDatenInVorgangUebernehmen(objDTHLKopf, objDTHLDetails)


            Return drNew.HeizungslabelID
        Else
            Return 0
        End If

    End Function


    Public Function ArtikelErPAktualisierungenVorhanden() As Boolean

        ' A collection that is Nothing counts as having no updates. This is its state before
        ' InitAnzupassendeArtikel and after ArtikelAktualisieren.
        Return Not (objColAnzupassendeArtikel Is Nothing OrElse objColAnzupassendeArtikel.Count = 0)

    End Function


    Public Sub ArtikelAktualisieren()

        If Not objColAnzupassendeArtikel Is Nothing Then

            Dim o As Artikel_HeatingLabel_Verarbeiten
            For Each aa As clsArtikelHeatinglabelAnzupassen In objColAnzupassendeArtikel

                ' Each article is read first, so only supplier ID, product number and product type
                ' change before it is written back.
                o = New Artikel_HeatingLabel_Verarbeiten(aa.HKZ, aa.BestellNummer)
                o.Lesen()
                DirectCast(o, Artikel_HeatingLabel_Definition).LieferantID = aa.LieferantenID
                DirectCast(o, Artikel_HeatingLabel_Definition).ProduktNummer = aa.Produktnummer
                DirectCast(o, Artikel_HeatingLabel_Definition).ProdutkTyp = CType(aa.Produkttyp, Byte)
                o.Schreiben()
            Next
            ' Dropping the list marks the updates as done. AddAnzupassenderArtikel then needs
            ' InitAnzupassendeArtikel again.
            objColAnzupassendeArtikel = Nothing
        End If

    End Sub

End Class
