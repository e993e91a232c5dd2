' Feeds one project order to the List & Label report pipeline by extending the shared project and
' Regie data provider. A constructor stores the order number, extra key, status and quantity
' source and creates the four address providers. StartAusgabe then calls SetProjektAuftrag, which
' waits until the order's print rows are complete in tmpDrucktabelle and loads header data,
' payment terms, texts and the optional additional texts into fields the base class reads. While
' printing, the base class calls the overrides here to pass opening and closing texts, fields and
' variables, and to format prices and quantities through objDruckFormate, which SetProjektAuftrag
' must have created first. GetZUGFeRDXMLDatei writes an invoice XML file for the loaded order, and
' the region of read-only properties gives order number, description and target folders to the two
' project-folder interfaces.
Option Compare Text

Imports quatero.Druckengine.Interfaces
Imports combit.ListLabel25.DataProviders
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports System.Globalization
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports Quatero.Projektauftrag.Datenzugriff
Imports evrovanBasisDruckroutinen25
Imports System.ComponentModel
Imports quatero.DebugOutput
Imports System.Data
Imports System.Xml

Public Class clsProjektauftragDatenProvider
    Inherits clsBaseProjektRegieDatenProvider
    Implements ICraftnoteQuelle, IMemoMeisterQuelle
    ''' <summary>
    ''' Remembers the answer to the additional-text dialog in SetProjektAuftrag across later loads
    ''' on this instance: 0 means not asked yet, -1 means the user chose none, and any other value
    ''' is the chosen bit mask (1 additional opening text, 2 Vorspann, 4 Nachspann).
    ''' </summary>
    Private intAntwortAusgabeVorhandeneGAEBTexte As Integer = 0
    ''' <summary>
    ''' When True, offers are told apart by their extra key: the print-date lookup in
    ''' SetProjektAuftrag filters by it, and it is passed on to the text loaders and to the stock
    ''' protocols queued by this class.
    ''' </summary>
    Public Property MehrereAngeboteMöglich As Boolean = False

    Dim strLastArt As String = ""
    ''' <summary>
    ''' Set when the addresses must be set again: SetProjektAuftrag sets it, and
    ''' LLAutoDefineVariable ORs it in whenever Kopfdaten.Art or Kopfdaten.ProjektNr changes, so
    ''' once True it stays True until something else clears it.
    ''' </summary>
    Dim blnAdressenSetzen As Boolean = False

    Dim strGroupBy As String
    ''' <summary>
    ''' Header lines read by index 1 to 3 through KopfSeite1 and KopfFolgeSeiten; both read this
    ''' same array, so first and following pages get the same lines.
    ''' </summary>
    Dim strKopfZeile(3) As String
    ''' <summary>
    ''' Footer lines read by index 1 to 3 through FußSeite1 and FußFolgeSeiten, which return the
    ''' same entries.
    ''' </summary>
    Dim strFußzeile(10) As String
    Private m_blnEndbetragAusgegeben As Boolean
    Dim dblLaufendeSumme As Double
    Dim strAllgemeinerSchlußtext As String = ""

    Dim objDruckVariablen As Collection
    ''' <summary>
    ''' Additional texts loaded in SetProjektAuftrag; each is set to Nothing there when the user
    ''' deselects it, and the text output methods skip a dataset that is Nothing.
    ''' </summary>
    Dim objDSRIBNachspann As DataSet
    Dim objDSRIBVorspann As DataSet
    Dim objDSZusatzVortext As DataSet

    ''' <summary>
    ''' Storage location taken from the order's TMPMAGID column, -1 when that column is null.
    ''' </summary>
    Dim LagerFürBuchungBeiDruck As Integer

    'SOllte nur vom Datenempfänger verwendet werden
    Dim objBuchungEingrenzung As clsBuchungEingrenzung
    ''' <summary>
    ''' LongKey of the detail row whose page the preview should open on; 0 switches the search in
    ''' DruckfelderDefinieren off.
    ''' </summary>
    Public Property AnzeigeLongKey As Integer = 0
    ''' <summary>
    ''' Print engine that NeueVorschauErstellen calls to build a new preview.
    ''' </summary>
    Public Property evrovanDruckengine As evrovanDruckengine
    Dim objCallAfterPrinting As DelVorgang_AfterPrinting

    Public Overrides Sub AddContextMenuEinträge(P As Quatero.Basis.Forms.PopUp)
        P.AddItem("Druckoptionen", "Einstellungen", AddressOf DruckeinstellungenÄndern)
    End Sub
    Public Sub SetBuchungEingrenzung(E As clsBuchungEingrenzung)
        Me.objBuchungEingrenzung = E
    End Sub
    ''' <summary>
    ''' Queues a missing-stock protocol for the same order, status, key and template as an extra
    ''' document, hung under the preview tree node of the current data receiver.
    ''' </summary>
    Private Sub DruckeFehlmengenprotokoll(VorlageNr As Integer)
        Me.DruckMaster.AddDocument(New clsProjektauftragLagermengenCheck(ProgVars.ProgID, AuftragNr, AuftragStatus, SonstKey, VorlageNr,
                                   MehrereAngeboteMöglich), Me.AktDatenEmpfänger.VorschauTreeViewNode)
    End Sub

    ''' <summary>
    ''' Queues a stock-posting protocol the same way, with the same order, status, key and template.
    ''' </summary>
    Private Sub DruckeLagerbuchungsprotokoll(VorlageNr As Integer)
        Me.DruckMaster.AddDocument(New clsProjektauftragLagerBuchungsprotokoll(ProgVars.ProgID, AuftragNr, AuftragStatus, SonstKey, VorlageNr,
                                   MehrereAngeboteMöglich), Me.AktDatenEmpfänger.VorschauTreeViewNode)
    End Sub
    Public Overrides Sub Vorgang_AfterPrinting()

    End Sub
    Public Overrides ReadOnly Property Herkunft As Integer
        Get
            Return 1 ' a project order: Herkunft 1, as the posting after printing reads it
        End Get
    End Property

    Public Overrides Property AusgabeAlsBlankett As Boolean
        Get
            ' Form number 10 always prints as a blank form, whatever was set; the setter still
            ' stores the value in the base class, where other form numbers read it.
            If FormNummer = 10 Then
                Return True
            End If

            Return MyBase.AusgabeAlsBlankett
        End Get
        Set(value As Boolean)
            MyBase.AusgabeAlsBlankett = value
        End Set
    End Property

    Private Property AlteAbschlagRechnungenAbziehen As Boolean

    Private Property AnzahlLeerzeilenZwischenPaketpos As Integer = 0
    Private m_blnInPaket As Boolean = False
    Dim dblGesamtSumme As Double = 0
    Private Property LieferscheinMitPreis As Boolean

    Dim objColRechAbschlussZeilen As Collection
    Dim intElementRechAbschluss As Integer
    Dim blnBeiRechnungsAbschluss As Boolean
    Dim blnEOF As Boolean
    ''' <summary>
    ''' Quantity source given to the first constructor; StartAusgabe passes it to SetProjektAuftrag,
    ''' which uses it in the print-date lookup.
    ''' </summary>
    Dim intMengeAus As evrovanProjektauftrag.TypMengenHerkunft

    Public Overrides Function DruckeinstellungenAusVorschauÄnderbar() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Rebuilds the preview from a posting restriction by calling the print engine again with the
    ''' restriction's order, range and measurement-sheet values; the quantity-source enum is turned
    ''' into two flags, one true for delivery-note quantities and one for measurement quantities,
    ''' and the current template number is kept. evrovanDruckengine must be set first.
    ''' </summary>
    Private Sub NeueVorschauErstellen(E As clsBuchungEingrenzung)
        Me.evrovanDruckengine.AusgabeProjektauftrag(E.ProgID,
                                                 E.AuftragNr,
                                                 E.AuftragStatus,
                                                 E.SonstKey, Today,
                                                 E.VonLfdNummer,
                                                 E.BisLfdNummer, "", "",
                                                 E.MengeAus = Quatero.Basis.evrovanProjektauftrag.TypMengenHerkunft.MengeAusLieferschein,
                                                 E.AuchOhneAufmaßblatt,
                                                 E.VonAufmaßblatt, E.BisAufmaßblatt,
                                                 E.MengeAus = Quatero.Basis.evrovanProjektauftrag.TypMengenHerkunft.MengeAusAufmaß, E.VonLieferschein, E.BisLieferschein,
                                                 clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.MinAusgabeModus,
                                                 Me.VorlageNr, False)

    End Sub
    Public Overrides Property LeerzeilenZwischenPositionen As Integer
        Get
            ' Inside a package no blank lines go between positions unless LeerzeilenAuchInPaket is
            ' set; the setter always writes the base value, so leaving the package restores the
            ' stored count.
            If m_blnInPaket AndAlso Not Me.LeerzeilenAuchInPaket Then
                Return 0
            Else
                Return MyBase.LeerzeilenZwischenPositionen
            End If
        End Get
        Set(value As Integer)
            MyBase.LeerzeilenZwischenPositionen = value
        End Set
    End Property

    Public Overrides Function DefaultPDFDateiname() As String
        ' Builds DatenPfad, then Projektauftrag\, the order number, \FILES\, today as yyMMdd, an
        ' underscore and the status text, ending in .pdf; the order number is VorgangNr, which
        ' SetProjektAuftrag stores with apostrophes doubled.
        Return ProgVars.DatenPfad & "Projektauftrag\" & Me.VorgangNr & "\FILES\" & Format(DateTime.Today, "yyMMdd") & "_" & PDFDateinameStatusText() & ".pdf"
    End Function
    Public Overrides Function DefaultPDFDateinameFürMail() As String
        ' Same folder and pattern as DefaultPDFDateiname with an eMail_ prefix, so the mail copy
        ' gets a different name from the normal PDF of the same day.
        Return ProgVars.DatenPfad & "Projektauftrag\" & Me.VorgangNr & "\FILES\eMail_" & Format(DateTime.Today, "yyMMdd") & "_" & PDFDateinameStatusText() & ".pdf"
    End Function

    Public Sub SetProjektAuftrag(ProjektZuDrucken As clsProjektZuDrucken)

    End Sub
    Public Overrides Sub StartAusgabe()
        ' The base start-up runs first, then the order is loaded from the values the constructor
        ' stored.
        MyBase.StartAusgabe()
        SetProjektAuftrag(Me.AuftragNr, SonstKey, AuftragStatus, Me.intMengeAus)
    End Sub
    ''' <summary>
    ''' Loads everything the print needs for one order over one SQL connection: print date,
    ''' partial-invoice number, addresses, detail rows, subtotals, order and project header data,
    ''' payment terms and texts with placeholders replaced. It blocks until the order's print rows
    ''' are complete, and it must run before any formatting method because it creates
    ''' objDruckFormate. The order number and extra key go into SQL with apostrophes doubled.
    ''' </summary>
    Public Sub SetProjektAuftrag(ProjektNr As String, SonstKey As String,
                                 AuftragStatus As TypAuftragStatus, MengeAus As evrovanProjektauftrag.TypMengenHerkunft)
        Dim strSQL As String = "", objSQLConnection As New SqlClient.SqlConnection(SqlConnect.GetConnectionString)
        Dim blnWarteMeldung As Boolean = False
        Dim objdsTemp As DataSet
        Dim strDruckdaten As String
        Dim objPlatzHalterErsetzen As New clsPlatzhalterErsetzen
        Dim strSonstKeySQL As String = Replace(SonstKey, "'", "''")

        ProgVars.AddDebug(TypDebugMeldungsArt.Info, ">>SetProjektAuftrag")

        Me.Ausgabebezeichnung = "Projektauftrag " & ProjektNr
        Me.VorgangNr = ProjektNr.Replace("'", "''")
        ' A final invoice without an extra key is stored with the key KEINE; the SQL below still
        ' uses the key as it was passed in.
        If AuftragStatus = TypAuftragStatus.StatusSchlußRechnung AndAlso SonstKey = "" Then
            strSonstKey = "KEINE"
        Else
            strSonstKey = SonstKey
        End If

        Me.VorgangStatus = AuftragStatus

        ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, ">>SetProjektAuftrag 1")

        objSQLConnection.Open()

        ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, ">>SetProjektAuftrag 2")

        ' Created here and loaded for this order; GetDruckPreis, GetMultiLineDruckPreis and
        ' GetDruckMenge all format through it.
        Me.objDruckFormate = New clsDruckFormate
        ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, ">>SetProjektAuftrag 3")

        objDruckFormate.SetAuftragNr(objSQLConnection, ProjektNr)

        ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, ">>SetProjektAuftrag 4")
        ' Offers (when several are possible), settlement offers and partial invoices keep one
        ' print date per extra key, so the key is part of the filter; other statuses are matched
        ' by order, status and quantity source only.
        If (Me.MehrereAngeboteMöglich AndAlso AuftragStatus = TypAuftragStatus.StatusAngebot) OrElse
                AuftragStatus = TypAuftragStatus.Abrechnungsangebot OrElse
                AuftragStatus = TypAuftragStatus.StatusAbschlagRechnung OrElse
                AuftragStatus = TypAuftragStatus.StatusAbschlagRechnung Then
            objdsTemp = SqlConnect.OpenDataset(objSQLConnection, "SELECT Druckdatum FROM Auftrag_Druckdatum WHERE AuftragNr='" & VorgangNr & "' AND Status=" & AuftragStatus & " AND Nummer='" & strSonstKeySQL & "' AND MengeAus=" & MengeAus)
        Else
            objdsTemp = SqlConnect.OpenDataset(objSQLConnection, "SELECT Druckdatum FROM Auftrag_Druckdatum WHERE AuftragNr='" & VorgangNr & "' AND Status=" & AuftragStatus & " AND MengeAus=" & MengeAus)
        End If

        ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, ">>SetProjektAuftrag 5")

        ' Without a stored row the print date keeps whatever value it already had; the placeholder
        ' replacer gets that value either way.
        If objdsTemp.Tables(0).Rows.Count > 0 Then
            Me.DruckDatum = objdsTemp.Tables(0).Rows(0).Item("Druckdatum")
        End If
        objPlatzHalterErsetzen.DruckDatum = Me.DruckDatum
        objdsTemp = Nothing

        ' Reset on every load so that only a partial invoice carries a running number; it stays 0
        ' when no invoice row matches.
        intABLfdNr = 0
        ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, ">>SetProjektAuftrag 6")

        If AuftragStatus = TypAuftragStatus.StatusAbschlagRechnung Then
            objdsTemp = SqlConnect.OpenDataset(objSQLConnection, "SELECT LfdNr FROM Auftrag_Rechnungen WHERE Rechnung_AuftragNr='" & Me.VorgangNr & "' AND RechnungNr='" & strSonstKeySQL & "'")
            If objdsTemp.Tables(0).Rows.Count > 0 Then
                intABLfdNr = objdsTemp.Tables(0).Rows(0).Item("LfdNr")
            End If
        End If

        ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, ">>SetProjektAuftrag.Adr1")

        ' The casts need the address providers that AdrObjekteErstellen creates in the
        ' constructors; each provider loads its own address for order, status and key.
        CType(objAdr1, clsProjektauftragAdresse1LLProvider).SetAuftragNr(ProjektNr, AuftragStatus, SonstKey)
        CType(objAdr2, clsProjektauftragAdresse2LLProvider).SetAuftragNr(ProjektNr, AuftragStatus, SonstKey)
        CType(objAdr3, clsProjektauftragAdresse3LLProvider).SetAuftragNr(ProjektNr, AuftragStatus, SonstKey)
        CType(objAdr4, clsProjektauftragAdresse4LLProvider).SetAuftragNr(ProjektNr, AuftragStatus, SonstKey)
        ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, "SetProjektAuftrag.Adr4>>")

        ' The mail recipient list starts with the e-mail of the first address only.
        Me.eMailEmpfänger = {Me.objAdr1.eMail}

        'Überprüfen, ob alles auf xpr vorhanden ist...
        DetailDaten = SqlConnect.OpenDataset(objSQLConnection, "SELECT * FROM tmpDrucktabelle WHERE ControlString='EndOfPrint' AND ProgID='" &
                                             ProgVars.ProgID & "' AND PrintID='" & VorgangNr & "' ORDER BY LfdNr")

        ' The EndOfPrint row marks that this order's print rows are complete. Until it appears the
        ' code polls: each pass looks for error rows (LfdNr below 0) and shows their Bezeichnung
        ' texts, lets the window process messages 500 times and checks again. Showing the message
        ' ends the inner loop, and the outer loop starts the wait again while EndOfPrint is still
        ' missing.
        If DetailDaten.Tables(0).Rows.Count = 0 Then
            Do
                blnWarteMeldung = False
                ProgVars.AddDebug(TypDebugMeldungsArt.Info, "Warte auf Druckdaten für " & ProjektNr)
                While DetailDaten.Tables(0).Rows.Count = 0 And Not blnWarteMeldung
                    DetailDaten = Nothing
                    DetailDaten = SqlConnect.OpenDataset(objSQLConnection, "SELECT * FROM tmpDrucktabelle WHERE LfdNr<0 AND ProgID='" & ProgVars.ProgID & "' AND PrintID='" & VorgangNr & "' ORDER BY LfdNr")
                    If DetailDaten.Tables(0).Rows.Count > 0 Then
                        blnWarteMeldung = True
                        strDruckdaten = ""
                        For Each R As DataRow In DetailDaten.Tables(0).Rows
                            strDruckdaten &= R.Item("Bezeichnung").ToString & vbNewLine
                        Next
                        MsgBox("Fehler bei der Druckdatengenerierung:" & vbNewLine & strDruckdaten,
                               MsgBoxStyle.Exclamation, "Druckdaten fehlerhaft")

                    End If

                    ' Lets the window process pending messages between two queries so the program
                    ' stays responsive while waiting.
                    For i As Integer = 1 To 500
                        System.Windows.Forms.Application.DoEvents()
                    Next i
                    DetailDaten = Nothing
                    DetailDaten = SqlConnect.OpenDataset(objSQLConnection, "SELECT * FROM tmpDrucktabelle WHERE ControlString='EndOfPrint' AND ProgID='" &
                                                         ProgVars.ProgID & "' AND PrintID='" & VorgangNr & "' ORDER BY LfdNr")
                    ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, "Warte auf Druckdaten..." & objSQLConnection.ConnectionString)
                End While
            Loop Until DetailDaten.Tables(0).Rows.Count > 0
            ProgVars.AddDebug(TypDebugMeldungsArt.Info, "Druckdaten für " & ProjektNr & " vorhanden")
        End If

        ' Teiltotal- und Gesamtsumme
        '================================================================
        TeilbeträgeÜbergeben("TMPDrucktabelle_Teilwerte", ProgVars.ProgID, "PrintID", ProjektNr, objPlatzHalterErsetzen)

        'Alle RTF Felder lesen und Verbindungstabelle aufbauen
        If DatenausgabeFürEtikettendruck Then
            ' For label printing only rows whose ControlString is {} are loaded; otherwise every
            ' row of the order becomes detail data, in LfdNr order.
            DetailDaten = SqlConnect.OpenDataset(objSQLConnection, "SELECT * FROM tmpDrucktabelle WHERE ControlString='{}' AND PrintID='" & Me.VorgangNr & "' AND ProgID='" & ProgVars.ProgID & "' ORDER BY LfdNr")
        Else
            DetailDaten = SqlConnect.OpenDataset(objSQLConnection, "SELECT * FROM tmpDrucktabelle WHERE PrintID='" & Me.VorgangNr & "' AND ProgID='" & ProgVars.ProgID & "' ORDER BY LfdNr")
        End If
        If AuftragStatus = TypAuftragStatus.StatusAngebot OrElse
            AuftragStatus = TypAuftragStatus.Angebotsabsage Then
            ' For offers and offer rejections the extra key is matched against NACHTRKZ and the
            ' shown key becomes the offer number; this query runs on the default connection rather
            ' than objSQLConnection.
            KopfDaten = SqlConnect.OpenDataset("SELECT AngebotNr FROM Auftrag_Angebote WHERE AuftragNr='" & Me.VorgangNr & "' AND NACHTRKZ='" & Replace(Me.strSonstKey, "'", "''") & "'")
            If KopfDaten.Tables(0).Rows.Count > 0 Then
                strSonstKey = KopfDaten.Tables(0).Rows(0).Item("AngebotNr").ToString
            End If
        End If
        ' Two statements in one call fill Tables(0) with the order and Tables(1) with the project
        ' of the same number; both Rows(0) reads below need those rows to exist.
        KopfDaten = SqlConnect.OpenDataset(objSQLConnection, "SELECT Auftrag.* FROM Auftrag WHERE AuftragNr='" & VorgangNr & "';;SELECT * FROM Projekte WHERE ProjektNr='" & VorgangNr & "'")
        With KopfDaten.Tables(0).Rows(0)
            SetBankverbindung(NZ(.Item("IDBankverbindung"), 0))
            ' Order confirmations show the display order number as the key, final invoices show
            ' the invoice number.
            Select Case AuftragStatus
                Case TypAuftragStatus.StatusAuftragBestätigung, TypAuftragStatus.StatusAuftragBestätigung
                    strSonstKey = .Item("Anzeige_AuftragNr").ToString
                Case TypAuftragStatus.StatusSchlußRechnung
                    strSonstKey = .Item("RechnungNr").ToString
            End Select
            ' An empty text language code falls back to SDE for SetZahlToTextLKZ.
            If .Item("Drucktextelkz").ToString = "" Then
                SetZahlToTextLKZ("SDE")
            Else
                SetZahlToTextLKZ(.Item("DrucktexteLKZ"))
            End If

            LagerFürBuchungBeiDruck = NZ(.Item("TMPMAGID"), -1)
            ' Flag bits 8, 16 and 4 are checked in that order and only the first one set is taken
            ' off, then 32 is taken off; material and labour count as separate only when exactly 1
            ' is left. Example: 41 (32+8+1) leaves 1 and sets it; 13 (8+4+1) leaves 5 and does
            ' not.
            Dim intMatLohnGetrennt As Integer = .Item("MaterialLohnGetrennt")
            If (intMatLohnGetrennt And 8) = 8 Then
                intMatLohnGetrennt = intMatLohnGetrennt - 8
            ElseIf (intMatLohnGetrennt And 16) = 16 Then
                intMatLohnGetrennt = intMatLohnGetrennt - 16
            ElseIf (intMatLohnGetrennt And 4) = 4 Then
                intMatLohnGetrennt = intMatLohnGetrennt - 4
            End If
            If (intMatLohnGetrennt And 32) = 32 Then
                intMatLohnGetrennt = intMatLohnGetrennt - 32
            End If
            Me.blnMaterialLohnGetrennt = (intMatLohnGetrennt = 1)
            ÜberträgeDrucken = (.Item("ÜberträgeProTitel") <> 0 OrElse .Item("ÜberträgeDruck") <> 0)
            AnschriftDrucken = .Item("KundAdrDrucken")
            Sachbearbeiter = .Item("Sachbearbeiter").ToString
            Bauleiter = .Item("Bauleiter").ToString
            Verkäufer = .Item("Verkäufer").ToString
            ' A partial invoice takes its VAT type from its own invoice row instead of the order;
            ' that row must exist.
            If VorgangStatus = TypAuftragStatus.StatusAbschlagRechnung Then
                objdsTemp = SqlConnect.OpenDataset(objSQLConnection, "SELECT * FROM Auftrag_Rechnungen WHERE Rechnung_AuftragNr='" & VorgangNr & "' AND RechnungNr='" & strSonstKeySQL & "'")
                MWSTArt = objdsTemp.Tables(0).Rows(0).Item("MWSTArt")

            Else
                MWSTArt = .Item("MWST")
            End If
            ' A missing delivery date is replaced by a fixed early date rather than left null.
            If IsDBNull(.Item("Abgabetermin")) Then
                Abgabetermin = DateSerial(1900, 1, 1)
            Else
                Abgabetermin = .Item("Abgabetermin")
            End If
            ' The §35a text flag only counts for partial and final invoices.
            Paragraph35aRechnung = ((VorgangStatus = TypAuftragStatus.StatusAbschlagRechnung OrElse VorgangStatus = TypAuftragStatus.StatusSchlußRechnung) AndAlso .Item("Par35aTextDrucken"))

            If evrovanProjektauftragSonstigeDaten.AuftragLoadSonstigeDaten(VorgangNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.RechnungsAbschlußUnterdrücken, strSQL, , AuftragStatus, "", Me.MehrereAngeboteMöglich) Then
                RechnungsabschlußUnterdrücken = True
            Else
                RechnungsabschlußUnterdrücken = False
            End If

            ' With per-status clerks switched on, a clerk stored for this status and key replaces
            ' the order's clerk.
            If ProgVars.SachbearbeiterProStatus Then
                If evrovanProjektauftragSonstigeDaten.AuftragLoadSonstigeDaten(VorgangNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Sachbearbeiter, strSQL, SonstKey, AuftragStatus, "", Me.MehrereAngeboteMöglich) Then
                    Sachbearbeiter = strSQL
                End If
            End If

            ' A failing lookup leaves SkontozielZuMonatsende at its earlier value; the Try only
            ' keeps the load going. The payment-term lookup below works the same way.
            Try
                If evrovanProjektauftragSonstigeDaten.AuftragLoadSonstigeDaten(VorgangNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.SkontozielZumMonatsende, strSQL) Then
                    SkontozielZuMonatsende = (Val(strSQL) <> 0)
                Else
                    SkontozielZuMonatsende = False
                End If
            Catch ex As Exception

            End Try
            ' A missing or unconvertible discount rate becomes 0.
            Try
                SkontoSatz = .Item("Skonto")
            Catch ex As Exception
                SkontoSatz = 0
            End Try
            objPlatzHalterErsetzen.SkontoSatz = SkontoSatz
            Skontoziel = NZ(.Item("SkontoZiel"))
            Try
                If evrovanProjektauftragSonstigeDaten.AuftragLoadSonstigeDaten(VorgangNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.ZahlzielZumMonatsende, strSQL) Then
                    ZahlzielZuMonatsende = (Val(strSQL) <> 0)
                Else
                    ZahlzielZuMonatsende = False
                End If
            Catch ex As Exception

            End Try

            Zahlungsziel = NZ(.Item("Zahlungsziel"))
            ' Invoices without VAT get a full rate of 0 whatever the UST column holds; this rate
            ' also becomes the tax percent in GetZUGFeRDXMLDatei.
            If MWSTArt = Quatero.Basis.evrovanProjektauftrag.TypMWSTArt.RechnungOhneMehrwertsteuer Then
                MWSTSatzVoll = 0
            Else
                MWSTSatzVoll = .Item("UST")
            End If
            AuftragBemerkung = .Item("Bemerkung").ToString
            Gegenkonto = .Item("Gegenkonto").ToString
            Konto = .Item("Konto").ToString
            Dim dsKSt As DataSet
            ' Only the first cost-centre row is used; with no row the cost centre is empty.
            dsKSt = SqlConnect.OpenDataset(objSQLConnection, "SELECT Kostenstelle FROM Auftrag_Kostenstellen WHERE AuftragNr='" & VorgangNr & "'")
            If dsKSt.Tables(0).Rows.Count > 0 Then
                Kostenstelle = dsKSt.Tables(0).Rows(0).Item("Kostenstelle").ToString
            Else
                Kostenstelle = ""
            End If
            Gewerk = .Item("Gewerk").ToString
            LieferscheinMitPreis = .Item("LieferscheinMitPreis")
            DruckOhneEPGP = .Item("OhneEPGP")
            ' A null count means no blank lines between positions.
            If IsDBNull(.Item("LeerzeilenAnzahl")) Then
                LeerzeilenZwischenPositionen = 0
            Else
                LeerzeilenZwischenPositionen = .Item("LeerzeilenAnzahl")
            End If
            LeerzeilenAuchInPaket = .Item("LeerzeilenInPaketen")
            ' m_blnInPaket is False while loading, so the property read here returns the base
            ' count just set.
            If LeerzeilenAuchInPaket Then
                AnzahlLeerzeilenZwischenPaketpos = LeerzeilenZwischenPositionen
            End If
            RTFAlsANSIDrucken = .Item("RTFAlsANSIDrucken")
            AlteAbschlagRechnungenAbziehen = False

        End With

        ' Project-level data comes from the second result table of the combined query.
        With KopfDaten.Tables(1).Rows(0)
            AnlageDatum = .Item("AnlageDatum")
            Projektbezeichnung = .Item("Bezeichnung").ToString
        End With

        '====================================================================
        'Laden von Adressfeldern für Sachbearbeiter
        '===================================================================
        objAdrSachbearbeiter = New clsProjektauftragAdresse1LLProvider
        ' The clerk's address is looked up by search name with type 4, using the clerk chosen
        ' above, including any per-status replacement.
        CType(objAdrSachbearbeiter, clsProjektauftragAdresse1LLProvider).SetAdrSuchname(4, Sachbearbeiter)

        ' Fills the opening, closing and payment texts for the form number and key; they still
        ' hold placeholders until replaced below.
        evrovanProjektauftrag.AB_GetDruckTexte(objSQLConnection, Vortext, Schlußtext, Zahltext, ProjektNr, FormNummer, SonstKey, MehrereAngeboteMöglich)

        objPlatzHalterErsetzen.CreateFileName = False
        Me.blnAdressenSetzen = True

        KopfDaten = Nothing

        ' The placeholder replacer is passed as the variable receiver here, so it learns every
        ' print variable, including AnschriftEmpfaenger, before the titles and texts are resolved;
        ' the replacements below therefore have to follow this call.
        DruckVariablenDefinieren(objPlatzHalterErsetzen, False)
        'Dokumenttittel...das muss nach dem Setzen der PRojektstunden+zahlen passieren
        DokumentTitel = objPlatzHalterErsetzen.PlatzhalterErsetzen(objFormVariablen.DokumentTitel)
        strBetreff = objPlatzHalterErsetzen.PlatzhalterErsetzen(objFormVariablen.Kopftext)
        strAllgemeinerSchlußtext = objPlatzHalterErsetzen.PlatzhalterErsetzen(objFormVariablen.AllgemeinSchlussText)


        If VortextUnterdrücken Then
            Vortext = ""
        Else
            Vortext = objPlatzHalterErsetzen.PlatzhalterErsetzen(Vortext)
        End If

        ' The closing text is built from the §35a text, the §13 text and the form's closing text
        ' with blank lines between them, then the general closing text after a single line break;
        ' placeholders are replaced once over the whole result.
        If Me.SchlußtextUnterdrücken Then
            Schlußtext = ""
        Else
            Dim strTemp As String = ""

            If Me.Paragraph35aText <> "" Then
                strTemp = clsBaseProjektRegieDatenProvider.ConcatStrings(Paragraph35aText, vbNewLine & vbNewLine)
            End If
            If Me.Paragraph13Text <> "" Then
                strTemp = clsBaseProjektRegieDatenProvider.ConcatStrings(strTemp, Paragraph13Text, vbNewLine & vbNewLine)
            End If

            If Schlußtext <> "" Then
                strTemp = clsBaseProjektRegieDatenProvider.ConcatStrings(strTemp, Schlußtext, vbNewLine & vbNewLine)
            End If

            If strAllgemeinerSchlußtext <> "" Then
                Schlußtext = clsBaseProjektRegieDatenProvider.ConcatStrings(strTemp, vbNewLine, strAllgemeinerSchlußtext)

            Else
                Schlußtext = strTemp
            End If

            Schlußtext = objPlatzHalterErsetzen.PlatzhalterErsetzen(Schlußtext)

        End If

        If Me.ZahltextUnterdrücken Then
            Zahltext = ""
        Else
            Zahltext = objPlatzHalterErsetzen.PlatzhalterErsetzen(Zahltext)
        End If
        Dim intGefundeneTexte = 0

        evrovanProjektauftrag.LoadAuftragZusatzText(objSQLConnection, VorgangNr, evrovanProjektauftrag.TypGAEBZusatzTextArt.Zusatztext, objDSZusatzVortext)

        evrovanProjektauftrag.LoadAuftragZusatzText(objSQLConnection, VorgangNr, evrovanProjektauftrag.TypGAEBZusatzTextArt.RIB_Vorspann, objDSRIBVorspann)

        evrovanProjektauftrag.LoadAuftragZusatzText(objSQLConnection, VorgangNr, evrovanProjektauftrag.TypGAEBZusatzTextArt.RIB_Nachspann, objDSRIBNachspann)


        ' The found texts form a bit mask: 1 additional opening text, 2 Vorspann, 4 Nachspann. The
        ' dialog appears only on the first load and gets the found mask plus its complement to 7;
        ' for example, opening text and Nachspann give 5 and complement 2. Later loads reuse the
        ' stored answer, with -1 (none chosen) turned into 0 by Math.Max.
        If objDSZusatzVortext.Tables(0).Rows.Count > 0 Then intGefundeneTexte = 1
        If objDSRIBVorspann.Tables(0).Rows.Count > 0 Then intGefundeneTexte += 2
        If objDSRIBNachspann.Tables(0).Rows.Count > 0 Then intGefundeneTexte += 4
        If intGefundeneTexte > 0 Then
            If intAntwortAusgabeVorhandeneGAEBTexte = 0 Then
                intGefundeneTexte = UtilForm.WähleOptionen("Erweiterte Textausgabe...", "...für Projektauftrag " & AuftragNr, intGefundeneTexte, intGefundeneTexte Xor (1 + 2 + 4),
                                                  "Zusatzvortext", "RIB Vorspann", "Zusatzschlußtext")
                If intGefundeneTexte = 0 Then
                    intAntwortAusgabeVorhandeneGAEBTexte = -1
                Else
                    intAntwortAusgabeVorhandeneGAEBTexte = intGefundeneTexte
                End If
            Else
                intGefundeneTexte = Math.Max(intAntwortAusgabeVorhandeneGAEBTexte, 0)
            End If

            ' Deselected texts are dropped so VortexteÜbergeben and RIBVertragTextNachLVAusgeben
            ' skip them.
            If (intGefundeneTexte And 1) = 0 Then
                objDSZusatzVortext = Nothing
            End If
            If (intGefundeneTexte And 2) = 0 Then
                objDSRIBVorspann = Nothing
            End If
            If (intGefundeneTexte And 4) = 0 Then
                objDSRIBNachspann = Nothing
            End If
        End If
        ' The connection is closed only here, after the last query.
        objSQLConnection.Close()
    End Sub

    ''' <summary>
    ''' Moves the AutoDefineVariable handler from the old List &amp; Label instance to the new one,
    ''' so only the current instance reports variable definitions to LLAutoDefineVariable.
    ''' </summary>
    Public Overrides Property LL As combit.ListLabel25.ListLabel
        Get
            Return objLL
        End Get
        Set(value As combit.ListLabel25.ListLabel)
            If Not IsNothing(objLL) Then
                RemoveHandler objLL.AutoDefineVariable, AddressOf LLAutoDefineVariable
            End If
            MyBase.LL = value
            If Not IsNothing(value) Then
                AddHandler objLL.AutoDefineVariable, AddressOf LLAutoDefineVariable
            End If
        End Set
    End Property
    ''' <summary>
    ''' Watches the variables List &amp; Label defines and flags that the addresses must be set
    ''' again when the document type or project number differs from the last value seen; the project
    ''' number seen also becomes VorgangNr.
    ''' </summary>
    Public Sub LLAutoDefineVariable(sender As Object, e As combit.ListLabel25.AutoDefineElementEventArgs) Handles objLL.AutoDefineVariable


        If e.Name = "Kopfdaten.Art" Then

            blnAdressenSetzen = blnAdressenSetzen Or (strLastArt <> e.Value)

            strLastArt = e.Value
        ElseIf e.Name = "Kopfdaten.ProjektNr" Then
            blnAdressenSetzen = blnAdressenSetzen Or (VorgangNr <> e.Value)

            VorgangNr = e.Value
        End If
    End Sub
    ''' <summary>
    ''' Creates the four address providers with prefixes Adresse1 to Adresse4, plus the clerk
    ''' provider. SetProjektAuftrag casts them back to these types, so they must exist before it
    ''' runs. Address 4 also targets AnschriftEmpfaenger, the variable DruckVariablenDefinieren
    ''' sets.
    ''' </summary>
    Private Sub AdrObjekteErstellen()
        Dim objAdr1 As New clsProjektauftragAdresse1LLProvider
        Dim objAdr2 As New clsProjektauftragAdresse2LLProvider
        Dim objAdr3 As New clsProjektauftragAdresse3LLProvider
        Dim objAdr4 As New clsProjektauftragAdresse4LLProvider

        objAdr1.Prefix = "Adresse1"
        objAdr2.Prefix = "Adresse2"
        objAdr3.Prefix = "Adresse3"
        objAdr4.Prefix = "Adresse4"

        Me.objAdr1 = objAdr1
        Me.objAdr2 = objAdr2
        Me.objAdr3 = objAdr3
        Me.objAdr4 = objAdr4

        Me.objAdr4.strZielAnschriftEmpfänger = "AnschriftEmpfaenger"

        Me.objAdrSachbearbeiter = New clsProjektauftragAdresse1LLProvider("AdrSachbearbeiter")


    End Sub

    ''' <summary>
    ''' Removes one kind of bracket tag from a text: it looks for &lt;TA| first and for &lt;TB| only
    ''' when none is found. From the first match it takes up to 20 characters, lets CutBetweenChar
    ''' pull out the tag between &lt; and &gt;, and deletes every case-insensitive occurrence of
    ''' that tag, first with a trailing space and then without.
    ''' </summary>
    Private Function TextergänzungenDemontieren(ByVal strT As String) As String
        Dim objInstr As Long
        Dim strErgebnis As String
        Dim strZusatzText As String
        Dim i As Integer

        Dim strQueryText As String = strT
        i = 1

        ' Sucht nach dem ersten Auftreten von LV-Klammern oder Textbausteinklammern
1200:
        ' Choose picks the marker by pass number i: 1 gives <TA|, 2 gives <TB|.
        objInstr = InStr(strQueryText, Choose(i, "<TA|", "<TB|"), vbTextCompare)
        If objInstr > 0 Then
            strZusatzText = Mid(strQueryText, objInstr, 20)
            strErgebnis = CutBetweenChar(strZusatzText, "<", ">")
            strQueryText = Replace(strQueryText, "<" & strErgebnis & "> ", "", , , vbTextCompare)
            'Preistext und nur angezeigte Ergänzungen entfernen
            strQueryText = Replace(strQueryText, "<" & strErgebnis & ">", "", , , vbTextCompare)
        End If
        If objInstr = 0 Then
            i = i + 1
            If i <= 2 Then GoTo 1200
        End If
        Return strQueryText

    End Function

    ''' <summary>
    ''' Prints the opening block as separate lines in this order: the additional opening texts with
    ''' tags removed, the opening text split at &lt;Seitenvorschub&gt; markers, then the Vorspann
    ''' texts unchanged. The flags and fields are reset first so these lines start with empty
    ''' closing, payment and price values, and VortextAusgegeben is set to 1 at the end.
    ''' </summary>
    Friend Overrides Sub VortexteÜbergeben(DatenEmpfänger As clsLLDruckDatenEmpfänger, DesignMOdus As Boolean)
        Dim blnUmbruch As Boolean

        Dim strText As String = ""

        DatenEmpfänger.SetVariable("VortextAusgegeben", "0")
        DatenEmpfänger.SetVariable("SchlusstextAusgegeben", 0)
        DatenEmpfänger.SetField("InfoPreis", "")
        DatenEmpfänger.SetField("quatero.ControlString", "{}")
        DatenEmpfänger.SetField("Schlusstext", "")
        DatenEmpfänger.SetField("Zahltext", "")
        If Not IsNothing(objDSZusatzVortext) Then
            For Each R As DataRow In objDSZusatzVortext.Tables(0).Rows
                DatenEmpfänger.SetField("Vortext", TextergänzungenDemontieren(R.Item("ZusText").ToString))
                DatenEmpfänger.SetField("Zeilentyp", "Vortext")
                DatenEmpfänger.DruckZeileAbschließen()
            Next

        End If
        If Not VortextUnterdrücken Then
            strText = Vortext
        End If
        If strText <> "" Then
            ' Each pass prints the text before the next marker; the loop ends only when strText is
            ' empty, so CutBeforeChar is expected to remove the printed part from strText. A line
            ' that ended at a marker is followed by LLPrint.
            Do
                blnUmbruch = InStr(strText, "<Seitenvorschub>", vbTextCompare) > 0
                DatenEmpfänger.SetField("Zeilentyp", "Vortext")
                DatenEmpfänger.SetField("Vortext", CutBeforeChar(strText, "<Seitenvorschub>", "l"))
                DatenEmpfänger.DruckZeileAbschließen()
                If blnUmbruch Then
                    DatenEmpfänger.LLPrint()
                End If
            Loop Until strText = ""
        End If

        If Not IsNothing(objDSRIBVorspann) Then
            For Each R As DataRow In objDSRIBVorspann.Tables(0).Rows
                DatenEmpfänger.SetField("Zeilentyp", "Vortext")
                DatenEmpfänger.SetField("Vortext", R.Item("ZusText").ToString)
                DatenEmpfänger.DruckZeileAbschließen()
            Next

        End If
        DatenEmpfänger.SetField("Vortext", "")
        DatenEmpfänger.SetField("VortextAusgegeben", "1")


    End Sub

    ''' <summary>
    ''' Prints the Nachspann texts after the bill of quantities as closing-text lines with no line
    ''' type and with tags removed; nothing is printed when the user deselected them or none exist.
    ''' </summary>
    Friend Overrides Sub RIBVertragTextNachLVAusgeben(DatenEmpfänger As clsLLDruckDatenEmpfänger)
        If Not IsNothing(objDSRIBNachspann) Then
            DatenEmpfänger.SetField("Zeilentyp", "")
            For Each R As DataRow In objDSRIBNachspann.Tables(0).Rows
                DatenEmpfänger.SetField("Schlusstext", TextergänzungenDemontieren(R.Item("ZusText").ToString))
                DatenEmpfänger.DruckZeileAbschließen()
            Next

        End If

    End Sub

    ''' <summary>
    ''' In design mode sample fields come from DesignData. While printing, each call checks the
    ''' current detail row; when its LongKey matches AnzeigeLongKey, the current page is stored in
    ''' SetToVorschauPage, where -1 means not found yet, so the preview can open on that page.
    ''' </summary>
    Public Overrides Sub DruckfelderDefinieren(DatenEmpfänger As clsLLDruckDatenEmpfänger, DesignModus As Boolean)
        MyBase.DruckfelderDefinieren(DatenEmpfänger, DesignModus)
        If DesignModus Then

            DesignData.GetFelderFürDesignmodus(DatenEmpfänger)
        Else
            ' The bound check keeps intCurLineDetails from reading past the last detail row.
            If Me.SetToVorschauPage = -1 AndAlso intCurLineDetails < DetailDaten.Tables(0).Rows.Count Then
                objRow = DetailDaten.Tables(0).Rows(intCurLineDetails)

                If AnzeigeLongKey > 0 AndAlso objRow.Item("LongKey") = AnzeigeLongKey Then
                    Me.SetToVorschauPage = objLL.Core.LlPrintGetCurrentPage
                End If
            End If
        End If

    End Sub


    Public Overrides Sub DruckVariablenDefinieren(ByVal DatenEmpfänger As IVariablenÜbergabe, ByVal DesignModus As Boolean)
        MyBase.DruckVariablenDefinieren(DatenEmpfänger, DesignModus)
        ' The recipient address is built only for a real print with address printing on; in design
        ' mode or without it the variable is empty.
        If AnschriftDrucken And Not DesignModus Then
            DatenEmpfänger.SetVariable("AnschriftEmpfaenger", Me.objAdr4.AdresseAnschriftAufbauen)
        Else
            DatenEmpfänger.SetVariable("AnschriftEmpfaenger", "")
        End If


    End Sub

    ''' <summary>
    ''' Sets the older header variables: two header graphics with zero size and no file, and three
    ''' lines each for first and following pages.
    ''' </summary>
    Private Sub AlteKopfzeilenDefinieren(DatenEmpfänger As IVariablenÜbergabe, DesignModus As Boolean)
        Dim intC As Integer

        For intC = 1 To 2
            DatenEmpfänger.SetVariable("KopfGrafik" & intC & ".Breite", 0)
            DatenEmpfänger.SetVariable("KopfGrafik" & intC & ".Dateiname", "")
            DatenEmpfänger.SetVariable("KopfGrafik" & intC & ".Höhe", 0)
            DatenEmpfänger.SetVariable("KopfGrafik" & intC & ".PosLinks", 0)
            DatenEmpfänger.SetVariable("KopfGrafik" & intC & ".PosOben", 0)
        Next
        For intC = 1 To 3
            DatenEmpfänger.SetVariable("KopfSeite1.Zeile" & intC, KopfSeite1(intC))
        Next
        For intC = 1 To 3
            DatenEmpfänger.SetVariable("KopfFolgeSeiten.Zeile" & intC, KopfFolgeSeiten(intC))
        Next

    End Sub

    ''' <summary>
    ''' Sets the older footer variables the same way: two empty footer graphics and three lines each
    ''' for first and following pages.
    ''' </summary>
    Private Sub AlteFusszeilenDefinieren(DatenEmpfänger As IVariablenÜbergabe, DesignModus As Boolean)
        Dim intC As Integer

        For intC = 1 To 2
            DatenEmpfänger.SetVariable("FussGrafik" & intC & ".Breite", 0)
            DatenEmpfänger.SetVariable("FussGrafik" & intC & ".Dateiname", "")
            DatenEmpfänger.SetVariable("FussGrafik" & intC & ".Höhe", 0)
            DatenEmpfänger.SetVariable("FussGrafik" & intC & ".PosLinks", 0)
            DatenEmpfänger.SetVariable("FussGrafik" & intC & ".PosOben", 0)
        Next
        For intC = 1 To 3
            DatenEmpfänger.SetVariable("FussSeite1.Zeile" & intC, FußSeite1(intC))
        Next
        For intC = 1 To 3
            DatenEmpfänger.SetVariable("FussFolgeSeiten.Zeile" & intC, FußFolgeSeiten(intC))
        Next

    End Sub

    Private Sub ProjektauftragVariablenDefinieren(DatenEmpfänger As IVariablenÜbergabe, DesignModus As Boolean)

        Exit Sub

    End Sub

    ''' <summary>
    ''' Stores order, key, status and quantity source for the later StartAusgabe; the order status
    ''' is passed on as the form number.
    ''' </summary>
    Public Sub New(ProjektNr As String, SonstKey As String, AuftragStatus As TypAuftragStatus, VorlageNr As Integer, MengeAus As evrovanProjektauftrag.TypMengenHerkunft,
                   AfterPrintingDel As DelVorgang_AfterPrinting)

        Me.New(AuftragStatus, VorlageNr, AfterPrintingDel)
        Me.VorgangNr = ProjektNr
        strSonstKey = SonstKey
        Me.VorgangStatus = AuftragStatus
        intMengeAus = MengeAus
    End Sub

    ''' <summary>
    ''' Creates the address providers before anything can use them and keeps the after-printing
    ''' delegate.
    ''' </summary>
    Public Sub New(FormNummer As Integer, VorlageNr As Integer, AfterPrintingDel As DelVorgang_AfterPrinting)
        MyBase.New(FormNummer, VorlageNr, Nothing, Nothing, "quatero - Projektauftrag")

        AdrObjekteErstellen()
        Debug.Print(TypeName(Me) & ".New")

        objCallAfterPrinting = AfterPrintingDel

    End Sub
    Public Sub New(ProjektZuDrucken As clsProjektZuDrucken, FormNummer As Integer, VorlageNr As Integer,
                   AfterPrintingDel As DelVorgang_AfterPrinting)
        MyBase.New(FormNummer, VorlageNr, Nothing, Nothing, "quatero - Projektauftrag")

        AdrObjekteErstellen()
        Debug.Print(TypeName(Me) & ".New")
        objCallAfterPrinting = AfterPrintingDel

    End Sub
    ''' <summary>
    ''' Formats each line of a multi-line price on its own and joins the results with line breaks,
    ''' with none after the last. Example: two amounts on two lines come back as two formatted
    ''' amounts on two lines. The loop ends only once CutBeforeChar has emptied strRest.
    ''' </summary>
    Friend Overrides Function GetMultiLineDruckPreis(S As String) As String
        Dim strRest As String = S
        Dim strT As String
        Dim strR As String = ""
        Do Until strRest = ""
            If InStr(strRest, vbNewLine, vbTextCompare) > 0 Then
                strT = CutBeforeChar(strRest, vbNewLine, "l")
                strR &= objDruckFormate.FormatWährung(strT) & vbNewLine
            Else
                strT = CutBeforeChar(strRest, vbNewLine, "l")
                strR &= objDruckFormate.FormatWährung(strT)
            End If
        Loop
        Return strR
    End Function

    ''' <summary>
    ''' Price and quantity output uses the formats objDruckFormate loaded for this order in
    ''' SetProjektAuftrag.
    ''' </summary>
    Public Overrides Function GetDruckPreis(S As String) As String
        Return objDruckFormate.FormatWährung(S)
    End Function
    Public Overrides Function GetDruckPreis(S As Double) As String
        Return objDruckFormate.FormatWährung(S)
    End Function

    Friend Overrides Function GetDruckMenge(S As String) As String
        Return objDruckFormate.FormatMenge(S)
    End Function
    Private Function FußFolgeSeiten(ByVal intK As Integer) As String
        Return Me.strFußzeile(intK)
    End Function

    Private Function FußSeite1(ByVal intK As Integer) As String
        Return Me.strFußzeile(intK)
    End Function

    Private Function KopfSeite1(ByVal intK As Integer) As String
        Return Me.strKopfZeile(intK)
    End Function

    Private Function KopfFolgeSeiten(ByVal intK As Integer) As String
        Return Me.strKopfZeile(intK)
    End Function

    ''' <summary>
    ''' Maps a numeric status to a key text: 10, 20, 30, 40 and 50 give a single space, any other
    ''' status gives KEINE, since strObj stays empty.
    ''' </summary>
    Private Function AB_SetAngebotNr(Status As Integer) As String
        Dim strObj As String = ""
        Dim strZmd As String = "KEINE"

        Select Case Status
            Case 50
                strZmd = " "
            Case 60
            Case 80
            Case 70
            Case 10, 20
                strZmd = " "
            Case 30, 40
                strZmd = " "
        End Select
        If strObj.Trim = "" Then
            Return strZmd
        Else
            Return strObj
        End If

    End Function

    ''' <summary>
    ''' Formats an amount with a point as decimal separator and no grouping for the XML amounts. The
    ''' changes go into the number format of a newly created culture object, so no other culture is
    ''' affected. Example: 1234.5 gives 1234.5 and 19 gives 19.
    ''' </summary>
    Public Shared Function FormatBetrag(dblW As Double) As String
        Dim C As New CultureInfo("de-DE")
        Dim N As NumberFormatInfo = C.NumberFormat
        N.NumberDecimalSeparator = "."
        N.NumberGroupSeparator = ""

        Return String.Format(C, "{0}", dblW)

    End Function

#Region "Digitale Projektmappe: the project's data for Craftnote and MemoMeister (clsProjektauftrag)"
    ''' <summary>
    ''' Loads a fresh order object on every call, so each property below reads its own copy of the
    ''' order data.
    ''' </summary>
    Private Function Projekt() As clsProjektauftrag
        Dim P As New clsProjektauftrag
        P.SetAuftragDaten(Me.AuftragNr, Me.AuftragStatus, Me.SonstKey)
        Return P
    End Function

    ''' <summary>
    ''' Both project-folder interfaces share this order number and the description below, which
    ''' SetProjektAuftrag fills from the project.
    ''' </summary>
    Private ReadOnly Property Projektmappe_AuftragNr As String Implements ICraftnoteQuelle.AuftragNr, IMemoMeisterQuelle.AuftragNr
        Get
            Return Me.AuftragNr
        End Get
    End Property

    Private ReadOnly Property Projektmappe_Beschreibung As String Implements ICraftnoteQuelle.Beschreibung, IMemoMeisterQuelle.Beschreibung
        Get
            Return Projektbezeichnung
        End Get
    End Property

    Private ReadOnly Property Craftnote_Zielverzeichnis As String Implements ICraftnoteQuelle.Zielverzeichnis
        Get
            Return Projekt.CraftnoteZielverzeichnis
        End Get
    End Property

    Private ReadOnly Property MemoMeister_Zielverzeichnis As String Implements IMemoMeisterQuelle.Zielverzeichnis
        Get
            Return Projekt.MemoMeisterZielverzeichnis
        End Get
    End Property

    Private ReadOnly Property CraftDatenVorhanden As Boolean Implements ICraftnoteQuelle.CraftDatenVorhanden
        Get
            Return Projekt.CraftnoteDatenVorhanden
        End Get
    End Property

    Private ReadOnly Property MemoMeisterDatenVorhanden As Boolean Implements IMemoMeisterQuelle.MemoMeisterDatenVorhanden
        Get
            Return Projekt.MemoMeisterDatenVorhanden
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Builds a basic-profile ZUGFeRD 1.0 invoice document for the loaded order and saves it to a
    ''' temporary file, returning its path, or an empty string when saving fails. Header values come
    ''' from this provider; AuftragsDaten adds further order data through AddToDocument.
    ''' </summary>
    Public Overrides Function GetZUGFeRDXMLDatei(DebugWriter As IDebugOutput, PDFDateiname As String) As String
        Dim Document As New XmlDocument
        Dim RootElement As XmlNode
        Dim ChildElement As XmlNode
        Dim SubChildElement As XmlNode
        Dim strWährungISO As String
        Dim XMLPortalDokument As String = CreateZUGFeRD_TempDateiname()


        Dim AuftragsDaten As New clsProjektauftrag

        Dim strNamespace As String = "urn:ferd:CrossIndustryDocument:invoice:1p0"
        Dim strReusableAggregateBusinessInformationEntity = "urn:un:unece:uncefact:data:standard:ReusableAggregateBusinessInformationEntity:12"
        Dim strUnqualifiedDataType = "urn:un:unece:uncefact:data:standard:UnqualifiedDataType:15"

        AuftragsDaten.SetAuftragDaten(Me.AuftragNr, Me.AuftragStatus, Me.SonstKey)

        RootElement = Document.CreateElement("rsm:CrossIndustryDocument", strNamespace)

        Document.AppendChild(RootElement)
        clsXMLObjectPropertyConnector.SetAttribute(RootElement, "xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance")
        clsXMLObjectPropertyConnector.SetAttribute(RootElement, "xmlns:rsm", strNamespace)
        clsXMLObjectPropertyConnector.SetAttribute(RootElement, "xmlns:ram", strReusableAggregateBusinessInformationEntity)
        clsXMLObjectPropertyConnector.SetAttribute(RootElement, "xmlns:udt", strUnqualifiedDataType)

        ChildElement = Document.CreateElement("rsm:SpecifiedExchangedDocumentContext", strNamespace)
        RootElement.AppendChild(ChildElement)

        SubChildElement = Document.CreateElement("ram:GuidelineSpecifiedDocumentContextParameter", strReusableAggregateBusinessInformationEntity)
        ChildElement.AppendChild(SubChildElement)
        SubChildElement.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(Document, "ram:ID", "urn:ferd:CrossIndustryDocument:invoice:1p0:basic"))

        ChildElement = Document.CreateElement("rsm:HeaderExchangedDocument", strNamespace)
        RootElement.AppendChild(ChildElement)
        ' The document ID is the extra key when there is one, otherwise the order number.
        If Me.SonstKey = "" Then
            ChildElement.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(Document, "ram:ID", Me.AuftragNr))

        Else
            ChildElement.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(Document, "ram:ID", Me.SonstKey))

        End If
        ChildElement.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(Document, "ram:Name", evrovanProjektauftrag.GetAuftragStatusText(Me.AuftragStatus)))
        ChildElement.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(Document, "ram:TypeCode", "380"))
        ' Empty container elements are appended first and then filled through the last child node,
        ' so the date lands in IssueDateTime and the note in IncludedNote.
        ChildElement.AppendChild(Document.CreateElement("ram:IssueDateTime", strReusableAggregateBusinessInformationEntity))

        ' Format code 102 marks the date as yyyyMMdd, matching the text written.
        SubChildElement = clsXMLObjectPropertyConnector.CreateTextNode(Document, "udt:DateTimeString", Format(Me.DruckDatum, "yyyyMMdd"))
        clsXMLObjectPropertyConnector.SetAttribute(SubChildElement, "format", "102")
        ChildElement.ChildNodes.Item(ChildElement.ChildNodes.Count - 1).AppendChild(SubChildElement)

        ChildElement.AppendChild(Document.CreateElement("ram:IncludedNote", strReusableAggregateBusinessInformationEntity))
        SubChildElement = clsXMLObjectPropertyConnector.CreateTextNode(Document, "ram:Content", Me.ExterneBemerkung)
        ChildElement.ChildNodes.Item(ChildElement.ChildNodes.Count - 1).AppendChild(SubChildElement)

        ChildElement = Document.CreateElement("rsm:SpecifiedSupplyChainTradeTransaction", strNamespace)
        RootElement.AppendChild(ChildElement)

        ChildElement.AppendChild(Document.CreateElement("ram:ApplicableSupplyChainTradeAgreement", strReusableAggregateBusinessInformationEntity))
        ChildElement.AppendChild(Document.CreateElement("ram:ApplicableSupplyChainTradeDelivery", strReusableAggregateBusinessInformationEntity))
        'Finanzdaten
        Dim SettlementChild As XmlNode = ChildElement.AppendChild(Document.CreateElement("ram:ApplicableSupplyChainTradeSettlement", strReusableAggregateBusinessInformationEntity))

        ' The print currency symbol becomes its ISO code for € and $; any other value is written
        ' as it stands.
        Select Case Me.Druckwährung
            Case "€"
                strWährungISO = "EUR"
            Case "$"
                strWährungISO = "USD"
            Case Else
                strWährungISO = Druckwährung
        End Select
        SettlementChild.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(Document, "ram:InvoiceCurrencyCode", strWährungISO))

        'MwSt-Satz aufschlüsseln
        Dim TaxChild As XmlNode = SettlementChild.AppendChild(Document.CreateElement("ram:ApplicableTradeTax", strReusableAggregateBusinessInformationEntity))
        ' The tax amount is gross minus the net amount brought to two decimals, and the basis is
        ' that same net amount. Example: net 100.00 and gross 119.00 give a tax amount of 19 and a
        ' basis of 100.
        TaxChild.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(Document, "ram:CalculatedAmount", FormatBetrag(Me.GesamtDW_NachABRech.Brutto - quatero.Basis.Datentypen.UtilDouble.SetNachkomma(Me.GesamtDW_NachABRech.Netto, 2))), "currencyID", strWährungISO))
        TaxChild.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(Document, "ram:TypeCode", "VAT"))
        TaxChild.AppendChild(clsXMLObjectPropertyConnector.SetAttribute(clsXMLObjectPropertyConnector.CreateTextNode(Document, "ram:BasisAmount", FormatBetrag(quatero.Basis.Datentypen.UtilDouble.SetNachkomma(Me.GesamtDW_NachABRech.Netto, 2))), "currencyID", strWährungISO))

        ' The percent is the full VAT rate set in SetProjektAuftrag, 0 for invoices without VAT.
        TaxChild.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(Document, "ram:ApplicablePercent", FormatBetrag(Me.MWSTSatzVoll)))
        TaxChild = Nothing
        SettlementChild = Nothing

        AuftragsDaten.AddToDocument(Document, Nothing, Me.DruckDatum)


        ' An empty line-item element is appended to the transaction element last.
        ChildElement.AppendChild(Document.CreateElement("ram:IncludedSupplyChainTradeLineItem", strReusableAggregateBusinessInformationEntity))

        Try
            Document.Save(XMLPortalDokument)
        Catch ex As Exception
            XMLPortalDokument = ""
        End Try

        Return XMLPortalDokument
    End Function

    Private Class LLDruckVariable
        Public Property Name As String
        Public Property Wert As Object

        Public Sub New(AName As String, AWert As Object)
            Me.Name = AName
            Me.Wert = AWert
        End Sub

    End Class

    ''' <summary>
    ''' Signature of the callback handed to the constructors and kept in objCallAfterPrinting.
    ''' </summary>
    Public Delegate Sub DelVorgang_AfterPrinting()
End Class
