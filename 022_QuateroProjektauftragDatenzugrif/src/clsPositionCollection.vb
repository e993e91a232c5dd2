' Holds the positions of one project order document and links them to their database tables and to
' the related project order. Option Compare Text makes every string comparison here
' case-insensitive, including the checks on AktAnzeigeMengenFeld and NACHTRKZ. Most data tables
' load lazily on first access and stay cached in private fields until a Reload method replaces
' them. Offer positions are sorted into an order by matching the same running counter, or the
' counter of an offer predecessor, and runs of unmatched positions are inserted next to a matched
' neighbour. The print flags share one bit mask stored on the project order under AuftragStatus
' and SonstKey.
Option Compare Text

Imports System.Collections.ObjectModel
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports System.Collections.Generic
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Positionen_DateilinksTableAdapters
Imports Quatero.Basis.Vorgaben.Absender
Imports System.Data.SqlClient
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Interfaces
Imports Quatero.Basis.Registry
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_STLBBauTableAdapters
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_STLBBau_DetailsTableAdapters
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.ProjektRegieauftrag.Basis.ProjektRegieGlobals
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Vorgaben
Imports Quatero.Debitoren.Allgemein
Imports Quatero.GOBD.Interfaces
Imports Quatero.Basis.Datenbank.VB
Imports Quatero.Basis.IxmeTo

Partial Public Class clsPositionCollection
    Inherits clsBaseAuftragPositionCollection
    Implements IProjektRegiePositionCollection
    Implements IGOBDDatenquelle
    Implements IDisposable

    ''' <summary>
    ''' The two list properties below reuse these instances, clearing and refilling them on every
    ''' read, so bound observers keep the same collection.
    ''' </summary>
    Private objListePositionsfehler As ObservableCollection(Of clsPositionFehlerWarnung)
    Private objListePositionsfehlerWarnungen As ObservableCollection(Of clsPositionFehlerWarnung)
    Private objMWSTSaetze As ObservableCollection(Of clsProjektMWSTSatz)
    Private objSTLBBauDataTable As tblAuftrag_STLBBau.Auftrag_STLBBauDataTable
    Private objSTLBBau_DetailsDataTable As tblAuftrag_STLBBau_Details.Auftrag_STLBBau_DetailsDataTable
    ''' <summary>
    ''' RALDEREL caches are filled on first access by the matching properties and are never reset in
    ''' this class.
    ''' </summary>
    Private objRALDEREL_Pos As tblAuftrag_Pos_RALDERELPos.Auftrag_Pos_RALDERELPosDataTable
    Private objRALDEREL_Pos_Angebot As tblAuftrag_Pos_RALDERELPos_Angebot.Auftrag_Pos_RALDERELPos_AngebotDataTable
    Private objRALDEREL_Pos_Gutschriften As tblAuftrag_Pos_RALDERELPos_Gutschriften.Auftrag_Pos_RALDERELPos_GutschriftenDataTable
    Private objRALDEREL_Pos_Lieferscheine As tblAuftrag_Pos_RALDERELPos_Lieferscheine.Auftrag_Pos_RALDERELPos_LieferscheineDataTable
    Private objRALDEREL_Pos_Rechnungen As tblAuftrag_Pos_RALDERELPos_Rechnungen.Auftrag_Pos_RALDERELPos_RechnungenDataTable
    Private objRALDEREL_Pos_UPos_1 As tblAuftrag_Pos_RALDERELPos_UPos_1.Auftrag_Pos_RALDERELPos_UPos_1DataTable
    Private objRALDEREL_Pos_UPos_2 As tblAuftrag_Pos_RALDERELPos_UPos_2.Auftrag_Pos_RALDERELPos_UPos_2DataTable
    Private objAdapterUPos As Object
    Private objPosSonstDatenTable As tblAuftrag_Positionen_SonstDaten.Auftrag_Positionen_SonstDatenDataTable
    Private objDateilinksTable As tblAuftrag_Positionen_Dateilinks.Auftrag_Positionen_DateiLinksDataTable
    Private blnAktiv As Boolean
    Private objAktGOBDPosition As clsAuftragPosition
    Private objGOBDLastSum As clsAuftragPosition
    Private objGOBDLastSumSkonto As clsAuftragPosition
    Private disposedValue As Boolean

    Public Sub CheckAnAufmassAppVersendet()
        ' Finds unprocessed app messages for this server whose XML data contains this order
        ' number; apostrophes are doubled so the number cannot end the SQL string literal.
        Dim dt = SqlConnect.OpenDataset("SELECT * FROM [Webservice_Nachrichten] WHERE SenderID=1 AND NachrichtArt=1 AND Verarbeitungsstatus<>11 AND ServerNr=" & WebserviceConfig.ServerNr_NachrichtenAbgleich & " And Daten Like '%<AuftragNr>" & Replace(AuftragNr, "'", "''") & "</AuftragNr>%'").Tables(0)
        Dim blnErr As Boolean = False
        ' Only when no such message exists are the app-transfer markers removed.
        If dt.Rows.Count = 0 Then
            For Each dr In PosSonstDatenTable
                ' Rows with WertID 8 hold the transfer marker; a save happens only if at least one
                ' was deleted.
                If dr.WertID = 8 Then
                    dr.Delete()
                    blnErr = True
                End If
            Next
            MyPropertyChanged("SonstKey")
            If blnErr Then
                Me.SaveDataTableToDB()
            End If
            ' Clearing the cached objSonstDaten makes each position reread its extra data before
            ' AnAufmassAppUebertragen is reported as changed.
            For Each objP As clsAuftragPosition In Items
                objP.objSonstDaten = Nothing
                objP.PropertyChanged("AnAufmassAppUebertragen")
            Next

        End If
    End Sub


    Public Overrides ReadOnly Property PositionenReadOnly As Boolean
        Get
            Return MyBase.PositionenReadOnly
        End Get
    End Property

    ''' <summary>
    ''' Sets the transfer flag for one recipient on every position, saves once for all of them, and
    ''' only then raises the change notifications, so listeners see saved state.
    ''' </summary>
    Public Sub SetVersendetAnAufmassApp(EmpfängerID As Integer, V As Boolean)
        For Each p As clsAuftragPosition In Me.Items
            p.SetAnAufmassAppUebertragen(EmpfängerID, V)
        Next
        SaveDataTableToDB()
        For Each p As clsAuftragPosition In Me.Items
            p.PropertyChanged("AnAufmassAppUebertragen")
            p.PropertyChanged("AnAufmassAppUebertragen_InfoText")
        Next
    End Sub

    ''' <summary>
    ''' Rebuilt on every read from the Fehler lists of all positions, in position order.
    ''' </summary>
    Public ReadOnly Property ListePositionsfehler As ObservableCollection(Of clsPositionFehlerWarnung)
        Get
            If Me.objListePositionsfehler Is Nothing Then
                Me.objListePositionsfehler = New ObservableCollection(Of clsPositionFehlerWarnung)
            Else
                Me.objListePositionsfehler.Clear()
            End If
            For Each objPos As clsAuftragPosition In Me.Items
                For Each pF As clsPositionFehlerWarnung In objPos.Fehler
                    Me.objListePositionsfehler.Add(pF)
                Next
            Next
            Return Me.objListePositionsfehler
        End Get

    End Property

    ''' <summary>
    ''' Like ListePositionsfehler, but each position contributes its errors first and then its
    ''' warnings.
    ''' </summary>
    Public ReadOnly Property ListePositionsfehlerWarnungen As ObservableCollection(Of clsPositionFehlerWarnung)
        Get
            If Me.objListePositionsfehlerWarnungen Is Nothing Then
                Me.objListePositionsfehlerWarnungen = New ObservableCollection(Of clsPositionFehlerWarnung)
            Else
                Me.objListePositionsfehlerWarnungen.Clear()
            End If
            For Each objPos As clsAuftragPosition In Me.Items
                For Each pF As clsPositionFehlerWarnung In objPos.Fehler
                    Me.objListePositionsfehlerWarnungen.Add(pF)
                Next
                For Each pF As clsPositionFehlerWarnung In objPos.Warnungen
                    Me.objListePositionsfehlerWarnungen.Add(pF)
                Next
            Next
            Return Me.objListePositionsfehlerWarnungen
        End Get

    End Property

    ''' <summary>
    ''' For each delivery note this builds a header line from EinleitenderText, with {0} as the note
    ''' number and {1} as its print date, then copies that note's positions, skipping offer-end
    ''' lines. Everything is collected first and inserted in one CopyPositionen call.
    ''' </summary>
    Public Sub LieferscheineEinfügen(Lieferscheine As List(Of clsLieferscheinModel), EinfügenVor As clsAuftragPosition, EinleitenderText As String)
        Dim objPos As clsAuftragPosition
        Dim objCol As New Collection

        For Each objL In Lieferscheine
            objPos = CreatePosition(False)
            ' A missing print date, or one not after the DateSerial cutoff, is shown as "keine
            ' Angabe" instead of a formatted date.
            If objL.Druckdatum IsNot Nothing AndAlso objL.Druckdatum > DateSerial(1950, 1, 1) Then
                objPos.Kurz1 = String.Format(EinleitenderText, objL.LieferscheinNr, Format(objL.Druckdatum, "dd.MM.yyyy"))
            Else
                objPos.Kurz1 = String.Format(EinleitenderText, objL.LieferscheinNr, "keine Angabe")
            End If
            objCol.Add(objPos)
            For Each P As clsAuftragPosition In Projektauftrag.PositionenZuStatus(TypAuftragStatus.StatusLieferschein, objL.LieferscheinNr, False).Items
                If Not (P.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Angebotsende) Then
                    objPos = CreatePosition(False)
                    objPos.CopyFrom(P)
                    objCol.Add(objPos)
                End If
            Next
        Next
        If objCol.Count > 0 Then
            ' Inserting before an offer-end line would place the new lines inside the offer block,
            ' so the insert point moves to the line after that end marker.
            If EinfügenVor IsNot Nothing AndAlso EinfügenVor.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Angebotsende Then
                CopyPositionen(objCol, EinfügenVor.NextPosition)
            Else
                CopyPositionen(objCol, EinfügenVor)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Case-insensitive under Option Compare Text, so "mengeaufmass" also counts.
    ''' </summary>
    Public Overloads Function MengeLautAufmass() As Boolean
        Return AktAnzeigeMengenFeld = "MengeAufmass"
    End Function

    ''' <summary>
    ''' Chooses which quantity field is displayed and recalculates only when the choice changes.
    ''' When GetDruckdatum returns a date other than the fixed literal, blnAufmass decides between
    ''' MengeAufmass and Menge; otherwise Menge is used.
    ''' </summary>
    Public Sub CheckAktAnzeigeMengenfeld()
        Dim blnAufmass As Boolean
        If Projektauftrag.GetDruckdatum(AuftragStatus, SonstKey, blnAufmass) <> #12/31/1899# Then
            If blnAufmass Then
                If AktAnzeigeMengenFeld <> "MengeAufmass" Then
                    AktAnzeigeMengenFeld = "MengeAufmass"
                    AuftragNeuKalkulieren()
                End If
            Else
                If AktAnzeigeMengenFeld <> "Menge" Then
                    AktAnzeigeMengenFeld = "Menge"
                    AuftragNeuKalkulieren()
                End If
            End If
        Else
            If AktAnzeigeMengenFeld <> "Menge" Then
                AktAnzeigeMengenFeld = "Menge"
                AuftragNeuKalkulieren()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Check-only form: runs the matching without copying, flagging or saving.
    ''' </summary>
    Public Shared Function AngebotPositionenEindeutigEinsortierbar(ByVal AngebotPosCol As clsPositionCollection, ByVal AuftragPosCol As clsPositionCollection) As Boolean
        Return AngebotPositionenEindeutigEinsortierbar(AngebotPosCol, AuftragPosCol, True)
    End Function

    ''' <summary>
    ''' Walks the offer positions in order, skipping offer-end lines. A position already moved or
    ''' found in the order acts as an anchor; unmatched positions pile up in objColEinfügen until
    ''' the next anchor, and that run is then placed through VersucheEinfügen. Returns True in every
    ''' path.
    ''' </summary>
    Public Shared Function AngebotPositionenEindeutigEinsortierbar(ByVal AngebotPosCol As clsPositionCollection, ByVal AuftragPosCol As clsPositionCollection, ByVal NurPrüfen As Boolean) As Boolean
        Dim objColEinfügen As New Collection
        Dim objAngebotPos As clsAuftragPosition
        Dim objBisPos As clsAuftragPosition = Nothing

        For Each objAngebotPos In AngebotPosCol.Items
            If objAngebotPos.Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.Angebotsende Then
                If objAngebotPos.In_Auftrag_Positionen_gemovt OrElse FindAngebotVorgängerInAuftrag(AuftragPosCol, objAngebotPos) IsNot Nothing Then
                    If objColEinfügen.Count > 0 Then
                        ' Remembers the line after the latest anchor; it is the reference for a
                        ' run left over after the loop.
                        objBisPos = objAngebotPos.NextPosition
                        VersucheEinfügen(objColEinfügen, AngebotPosCol, AuftragPosCol, objAngebotPos, NurPrüfen)
                    End If
                Else
                    objColEinfügen.Add(objAngebotPos)
                End If
            End If
            ' In write mode every offer position is flagged as moved, including offer-end lines,
            ' so a later call treats all of them as anchors.
            If Not NurPrüfen Then
                If Not objAngebotPos.In_Auftrag_Positionen_gemovt Then
                    objAngebotPos.In_Auftrag_Positionen_gemovt = True
                End If
            End If
        Next

        ' A trailing run with no anchor after it is placed only in write mode, relative to the
        ' line after the last anchor.
        If objColEinfügen.Count > 0 AndAlso Not NurPrüfen Then
            VersucheEinfügen(objColEinfügen, AngebotPosCol, AuftragPosCol, objBisPos, NurPrüfen)
        End If
        If Not NurPrüfen Then
            AngebotPosCol.SaveDataTableToDB()
        End If
        Return True
    End Function

    ''' <summary>
    ''' Tries three placements for a run of offer positions in turn: before the order line matching
    ''' the anchor, after the order line matching the run's first predecessor, then relative to the
    ''' run's last successor. objColEinfügen is a 1-based VB Collection, so index 1 is the first and
    ''' Count the last element.
    ''' </summary>
    Private Shared Sub VersucheEinfügen(ByVal objColEinfügen As Collection, AngebotPosCol As clsPositionCollection, AuftragPosCol As clsPositionCollection, objAngebotPos As clsAuftragPosition, NurPrüfen As Boolean)
        Dim blnOK As Boolean
        Dim objAuftragPos As clsAuftragPosition = Nothing

        blnOK = False

        If Not objAngebotPos Is Nothing Then objAuftragPos = FindAngebotVorgängerInAuftrag(AuftragPosCol, objAngebotPos)
        If Not objAuftragPos Is Nothing Then              'AngebotPos wurde in Auftrag gefunden
            If Not NurPrüfen Then
                ' The copy options value is passed through unchanged to CopyPositionen.
                AuftragPosCol.CopyPositionen(objColEinfügen, objAuftragPos, True, CType(3051, TypPositionKopieroptionen), True)
            End If
            objColEinfügen.Clear()
            blnOK = True
        End If
        If Not blnOK Then   'Einfügeposition zwischen 2 gefundenen Auftragspositionen suchen VonPos vorher
            objAngebotPos = objColEinfügen(1)  'Vorgängerpos vor einzufügender Position
            ' The predecessor is used only if it exists and is not an offer-end line, because an
            ' end line marks a block border rather than a real neighbour.
            If Not objAngebotPos.PrevPosition Is Nothing AndAlso CType(objAngebotPos.PrevPosition, clsBaseAuftragPosition).Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.Angebotsende Then

                objAuftragPos = FindAngebotVorgängerInAuftrag(AuftragPosCol, objAngebotPos.PrevPosition)
                If Not objAuftragPos Is Nothing Then
                    If Not NurPrüfen Then
                        ' If the matched predecessor is the last order line, the run goes before
                        ' the line with running number "999999" instead.
                        If Not objAuftragPos.NextPosition Is Nothing Then
                            AuftragPosCol.CopyPositionen(objColEinfügen, objAuftragPos.NextPosition, True, CType(3051, TypPositionKopieroptionen), True)
                        Else
                            AuftragPosCol.CopyPositionen(objColEinfügen, AuftragPosCol.Item_LfdNummer("999999"), True, CType(3051, TypPositionKopieroptionen), True)
                        End If
                    End If
                    objColEinfügen.Clear()
                    blnOK = True
                End If
            End If
        End If
        If Not blnOK Then
            objAngebotPos = objColEinfügen(objColEinfügen.Count)
            If Not objAngebotPos.NextPosition Is Nothing Then
                objAuftragPos = FindAngebotVorgängerInAuftrag(AuftragPosCol, objAngebotPos.NextPosition)
                If objAuftragPos Is Nothing Then
                    If Not NurPrüfen Then
                        AuftragPosCol.CopyPositionen(objColEinfügen, objAuftragPos, True, CType(3051, TypPositionKopieroptionen), True)
                    End If
                Else
                    If Not NurPrüfen Then
                        AuftragPosCol.CopyPositionen(objColEinfügen, (objAuftragPos.NextPosition), True, CType(3051, TypPositionKopieroptionen), True)
                    End If
                End If
                blnOK = True
                objColEinfügen.Clear()
            Else
                If Not NurPrüfen Then
                    AuftragPosCol.CopyPositionen(objColEinfügen, objAngebotPos.NextPosition, True, CType(3051, TypPositionKopieroptionen), True)
                    objColEinfügen.Clear()
                End If
            End If
        End If
        ' After any placement attempt, including check-only runs, every order line gets an empty
        ' NACHTRKZ.
        For Each P As clsAuftragPosition In AuftragPosCol.Items
            If P.NACHTRKZ <> "" Then
                P.NACHTRKZ = ""
            End If
        Next

    End Sub

    ''' <summary>
    ''' Matches by LfdZaehler; for an offer addendum position with no direct match, it follows
    ''' AngebotVorgaengerPos recursively until a match is found or the chain ends. Returns Nothing
    ''' for a Nothing input.
    ''' </summary>
    Public Shared Function FindAngebotVorgängerInAuftrag(ByVal AuftragPosCol As clsPositionCollection, ByVal AktPosition As clsAuftragPosition) As clsAuftragPosition
        Dim objResult As clsAuftragPosition = Nothing

        If AktPosition Is Nothing Then
            Exit Function
        Else
            objResult = AuftragPosCol.Item_LfdZaehler(AktPosition.LfdZaehler)
            If objResult Is Nothing AndAlso AktPosition.IsAngebotNachtragsPos Then Return FindAngebotVorgängerInAuftrag(AuftragPosCol, AktPosition.AngebotVorgaengerPos)
        End If

        Return objResult
    End Function

    ''' <summary>
    ''' Bit 1 of the shared print mask. Example: mask 5 (binary 101) reads True here, False for bit
    ''' 2 and True for bit 4.
    ''' </summary>
    Public Property Druck_GAEBZusatzvortext As Boolean
        Get
            Return (Projektauftrag(AuftragStatus, SonstKey) And 1) = 1
        End Get

        Set(ByVal AValue As Boolean)
            Dim intMerker As SByte

            intMerker = Projektauftrag(AuftragStatus, SonstKey)
            If AValue Then
                ' Only this bit changes: setting it on mask 5 leaves 5, clearing it gives 4.
                intMerker = CSByte(intMerker Or 1)
            Else
                intMerker = CSByte(intMerker And Not 1)
            End If
            Projektauftrag(AuftragStatus, SonstKey) = intMerker
            MyPropertyChanged("Druck_GAEBZusatzvortext")
        End Set
    End Property

    ''' <summary>
    ''' Bit 2 of the shared print mask; setting it on mask 5 gives 7.
    ''' </summary>
    Public Property Druck_RIBVorspann As Boolean
        Get
            Return (Projektauftrag(AuftragStatus, SonstKey) And 2) = 2
        End Get

        Set(ByVal AValue As Boolean)
            Dim intMerker As SByte

            intMerker = Projektauftrag(AuftragStatus, SonstKey)
            If AValue Then
                intMerker = CSByte(intMerker Or 2)
            Else
                intMerker = CSByte(intMerker And Not 2)
            End If
            Projektauftrag(AuftragStatus, SonstKey) = intMerker
            MyPropertyChanged("Druck_RIBVorspann")
        End Set
    End Property

    ''' <summary>
    ''' Bit 4 of the shared print mask; clearing it on mask 7 gives 3.
    ''' </summary>
    Public Property Druck_Zusatzschlusstext As Boolean
        Get
            Return (Projektauftrag(AuftragStatus, SonstKey) And 4) = 4
        End Get

        Set(ByVal AValue As Boolean)
            Dim intMerker As SByte

            intMerker = Projektauftrag(AuftragStatus, SonstKey)
            If AValue Then
                intMerker = CSByte(intMerker Or 4)
            Else
                intMerker = CSByte(intMerker And Not 4)
            End If
            Projektauftrag(AuftragStatus, SonstKey) = intMerker
            MyPropertyChanged("Druck_Zusatzschlusstext")
        End Set
    End Property

    Public ReadOnly Property MWSTSaetze As ObservableCollection(Of clsProjektMWSTSatz)
        Get
            ' Loaded once from the project order for this status and key; later changes to the
            ' rates are not seen by this cached list.
            If objMWSTSaetze Is Nothing Then objMWSTSaetze = Projektauftrag.GetMWSTSaetze(AuftragStatus, SonstKey)
            Return objMWSTSaetze
        End Get
    End Property

    ''' <summary>
    ''' Linear search by ID. An unknown ID stops in the debugger when one is attached and otherwise
    ''' yields a rate of 0.
    ''' </summary>
    Public Overrides Function GetMWSTSatz(ByVal AMWSTID As Byte) As Double
        For Each o In MWSTSaetze
            If o.ID = AMWSTID Then Return o.MWSTSatzDezimal
        Next
        If Debugger.IsAttached Then Debugger.Break()
        Return 0
    End Function

    ''' <summary>
    ''' Replaces the cached table with a fresh query result, so the next STLBBauDataTable read sees
    ''' current rows.
    ''' </summary>
    Public Sub ReloadSTLBBauDataTable()
        Using objConn As New tblAuftrag_STLBBauTableAdapters.Auftrag_STLBBauTableAdapter
            objConn.ClearBeforeFill = False
            Me.objSTLBBauDataTable = objConn.GetDataByAuftragNr_Status(AuftragNr, AuftragStatusFürUnterpos)
        End Using
    End Sub
    Public ReadOnly Property STLBBauDataTable As tblAuftrag_STLBBau.Auftrag_STLBBauDataTable
        Get
            If Me.objSTLBBauDataTable Is Nothing Then
                ' Without an order number no query runs and an empty table is cached instead.
                If UtilString.NZ(AuftragNr) <> "" Then
                    Me.objSTLBBauDataTable = (New tblAuftrag_STLBBauTableAdapters.Auftrag_STLBBauTableAdapter).GetDataByAuftragNr_Status(AuftragNr, AuftragStatusFürUnterpos)
                Else
                    Me.objSTLBBauDataTable = New tblAuftrag_STLBBau.Auftrag_STLBBauDataTable
                End If

            End If
            Return Me.objSTLBBauDataTable
        End Get
    End Property
    Public ReadOnly Property STLBBau_DetailsDataTable As tblAuftrag_STLBBau_Details.Auftrag_STLBBau_DetailsDataTable
        Get
            If Me.objSTLBBau_DetailsDataTable Is Nothing Then
                ' NZ turns missing number or status values into defaults before the query; the
                ' status is narrowed to Short for the adapter.
                Me.objSTLBBau_DetailsDataTable = (New tblAuftrag_STLBBau_DetailsTableAdapters.Auftrag_STLBBau_DetailsTableAdapter).GetDataByAuftragNr_Status( _
                    UtilString.NZ(AuftragNr), CShort(UtilInt.NZ(AuftragStatusFürUnterpos)))
            End If
            Return Me.objSTLBBau_DetailsDataTable
        End Get
    End Property
    Public Sub ReloadSTLBBau_DetailsDataTable()
        Using objConn As New tblAuftrag_STLBBau_DetailsTableAdapters.Auftrag_STLBBau_DetailsTableAdapter
            objConn.ClearBeforeFill = False
            Me.objSTLBBau_DetailsDataTable = objConn.GetDataByAuftragNr_Status(UtilString.NZ(AuftragNr), CShort(UtilInt.NZ(AuftragStatusFürUnterpos)))
        End Using
    End Sub
    ''' <summary>
    ''' The RALDEREL tables load once, keyed by the project order's AuftragNr. For credit notes,
    ''' delivery notes and invoices, SonstKey is the document number. None of them is reloaded here.
    ''' </summary>
    Public ReadOnly Property RALDEREL_Pos_AngebotTable As tblAuftrag_Pos_RALDERELPos_Angebot.Auftrag_Pos_RALDERELPos_AngebotDataTable
        Get
            If Me.objRALDEREL_Pos_Angebot Is Nothing Then
                Me.objRALDEREL_Pos_Angebot = (New tblAuftrag_Pos_RALDERELPos_AngebotTableAdapters.Auftrag_Pos_RALDERELPos_AngebotTableAdapter).GetDataByAuftragNr(Projektauftrag.AuftragNr)
            End If
            Return Me.objRALDEREL_Pos_Angebot
        End Get
    End Property
    Public ReadOnly Property RALDEREL_PosTable_Gutschriften As tblAuftrag_Pos_RALDERELPos_Gutschriften.Auftrag_Pos_RALDERELPos_GutschriftenDataTable
        Get
            If Me.objRALDEREL_Pos_Gutschriften Is Nothing Then
                Me.objRALDEREL_Pos_Gutschriften = (New tblAuftrag_Pos_RALDERELPos_GutschriftenTableAdapters.Auftrag_Pos_RALDERELPos_GutschriftenTableAdapter).GetDataByAuftragNr_GutschriftNr(Projektauftrag.AuftragNr, SonstKey)
            End If
            Return Me.objRALDEREL_Pos_Gutschriften
        End Get
    End Property
    Public ReadOnly Property RALDEREL_PosTable_Lieferscheine As tblAuftrag_Pos_RALDERELPos_Lieferscheine.Auftrag_Pos_RALDERELPos_LieferscheineDataTable
        Get
            If Me.objRALDEREL_Pos_Lieferscheine Is Nothing Then
                Me.objRALDEREL_Pos_Lieferscheine = (New tblAuftrag_Pos_RALDERELPos_LieferscheineTableAdapters.Auftrag_Pos_RALDERELPos_LieferscheineTableAdapter).GetDataByAuftragNr_LieferscheinNr(Projektauftrag.AuftragNr, SonstKey)
            End If
            Return Me.objRALDEREL_Pos_Lieferscheine
        End Get
    End Property
    Public ReadOnly Property RALDEREL_PosTable_Rechnungen As tblAuftrag_Pos_RALDERELPos_Rechnungen.Auftrag_Pos_RALDERELPos_RechnungenDataTable
        Get
            If Me.objRALDEREL_Pos_Rechnungen Is Nothing Then
                Me.objRALDEREL_Pos_Rechnungen = (New tblAuftrag_Pos_RALDERELPos_RechnungenTableAdapters.Auftrag_Pos_RALDERELPos_RechnungenTableAdapter).GetDataByAuftragNr_RechNr(Projektauftrag.AuftragNr, SonstKey)
            End If
            Return Me.objRALDEREL_Pos_Rechnungen
        End Get
    End Property
    ''' <summary>
    ''' Filtered by the sub-position status rather than AuftragStatus.
    ''' </summary>
    Public ReadOnly Property RALDEREL_PosTable_UPos_1 As tblAuftrag_Pos_RALDERELPos_UPos_1.Auftrag_Pos_RALDERELPos_UPos_1DataTable
        Get
            If Me.objRALDEREL_Pos_UPos_1 Is Nothing Then
                Me.objRALDEREL_Pos_UPos_1 = (New tblAuftrag_Pos_RALDERELPos_UPos_1TableAdapters.Auftrag_Pos_RALDERELPos_UPos_1TableAdapter).GetDataByAuftragNr_Status(Projektauftrag.AuftragNr, AuftragStatusFürUnterpos)
            End If
            Return Me.objRALDEREL_Pos_UPos_1
        End Get
    End Property
    Public ReadOnly Property RALDEREL_PosTable_UPos_2 As tblAuftrag_Pos_RALDERELPos_UPos_2.Auftrag_Pos_RALDERELPos_UPos_2DataTable
        Get
            If Me.objRALDEREL_Pos_UPos_2 Is Nothing Then
                ' The only RALDEREL query keyed by order number, sub-position status and SonstKey
                ' together.
                Me.objRALDEREL_Pos_UPos_2 = (New tblAuftrag_Pos_RALDERELPos_UPos_2TableAdapters.Auftrag_Pos_RALDERELPos_UPos_2TableAdapter).GetDataByAuftragNr_Status_SonstKey(Projektauftrag.AuftragNr, AuftragStatusFürUnterpos, SonstKey)
            End If
            Return Me.objRALDEREL_Pos_UPos_2
        End Get
    End Property
    Public ReadOnly Property RALDEREL_PosTable As tblAuftrag_Pos_RALDERELPos.Auftrag_Pos_RALDERELPosDataTable
        Get
            If Me.objRALDEREL_Pos Is Nothing Then
                Me.objRALDEREL_Pos = (New tblAuftrag_Pos_RALDERELPosTableAdapters.Auftrag_Pos_RALDERELPosTableAdapter).GetDataByAuftragNr(Projektauftrag.AuftragNr)
            End If
            Return Me.objRALDEREL_Pos
        End Get
    End Property

    ''' <summary>
    ''' Factory hook for the base class; an observable list lets bound views follow added and
    ''' removed positions.
    ''' </summary>
    Public Overrides Function CreateItemsCollection() As Object
        Return New ObservableCollection(Of clsAuftragPosition)()
    End Function

    ''' <summary>
    ''' Returns a new, empty collection of this type for the base class to fill.
    ''' </summary>
    Public Overrides Function CreateCollection() As ProjektRegieauftrag.Basis.clsBasePositionCollection
        Return New clsPositionCollection
    End Function

    ''' <summary>
    ''' Offer-end lines can never be part of this selection.
    ''' </summary>
    Protected Overrides Function ValidForSelected1(P As clsBaseProjektRegiePosition) As Boolean
        Return Not (CType(P, clsAuftragPosition).Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Angebotsende)
    End Function

End Class
