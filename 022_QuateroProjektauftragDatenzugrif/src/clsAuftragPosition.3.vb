' Holds the order-position logic for several jobs. It copies values into and out of temporary
' positions. It exports and imports positions as XML through one shared connector list. It copies
' between positions of different kinds. It also lazily loads and saves a per-position remark,
' which lives in one of two tables depending on whether the status needs SonstKey, and lazily
' creates the subposition collection. Option Compare Text makes every string "=" and "<>" here
' case-insensitive, including the property-name checks and the "Aufmaß"/"Lieferschein" mapping.
Option Compare Text

Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Pos_Bemerkung_1TableAdapters
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Pos_Bemerkung_2TableAdapters
Imports Quatero.ProjektRegieauftrag.Basis

Partial Public Class clsAuftragPosition
    Inherits clsBaseAuftragPosition
    Implements IReadFromArtikelSuche, IObjectXMLPropertyConnector, IProjektPosition

#Region "Properties"

    ''' <summary>
    ''' Copies a position into a temporary copy. The base fields are copied first; the
    ''' order-specific parts follow only when Quell is itself a clsAuftragPosition. Subpositions and
    ''' file links get fresh collections from the parent collection, and each item is copied into a
    ''' newly created entry. An empty or missing source collection leaves Ziel's collection as it
    ''' was.
    ''' </summary>
    Public Shared Sub WerteUebertragenAlsTemp(ByVal Ziel As clsAuftragPosition, ByVal Quell As clsBaseAuftragPosition)
        Dim d As clsUnterposition
        Dim qPos As clsUnterposition
        Dim d1 As clsPositionDateilink
        Dim q1 As clsPositionDateilink
        Dim d2 As clsAuftrag_Positionen_CUEntity
        Dim q2 As clsAuftrag_Positionen_CUEntity

        ' The base copy runs for every clsBaseAuftragPosition source. A source of any other
        ' subtype stops right after it.
        clsBaseAuftragPosition.WerteUebertragenAlsTemp(Ziel, Quell)
        Dim qAP As clsAuftragPosition = TryCast(Quell, clsAuftragPosition)
        If qAP Is Nothing Then
            Exit Sub
        End If

        ' Assigns the backing fields directly, so the setters' change notifications and the Dirty
        ' flag of PosBemerkung are bypassed. Reading qAP.PosBemerkung may still query the remark
        ' table on first access.
        Ziel.intAuftragStatus = qAP.AuftragStatus
        Ziel.dblBruttoPreis = qAP.BruttoPreis
        Ziel.strPosBemerkung = qAP.PosBemerkung
        If qAP.Unterpositionen IsNot Nothing AndAlso CType(qAP.Unterpositionen, Datentypen.clsBasePositionCollection).Count > 0 Then
            ' Replaces any existing subposition collection. ParentPositionCollection must be a
            ' clsPositionCollection, or TryCast yields Nothing and the call fails.
            Ziel.Unterpositionen = TryCast(Ziel.ParentPositionCollection, clsPositionCollection).CreateUnterposCollection(Ziel)
            For Each qPos In CType(qAP.Unterpositionen, Datentypen.clsBasePositionCollection).Items
                ' Copies are marked IsTempPos before their values are filled. Each one is added to
                ' Ziel's collection only after it is fully copied.
                d = CType(CType(Ziel.Unterpositionen, Datentypen.clsBasePositionCollection).CreatePosition(False), clsUnterposition)
                d.IsTempPos = True
                clsUnterposition.WerteUebertragenAlsTemp(d, qPos)
                CType(Ziel.Unterpositionen, Datentypen.clsBasePositionCollection).Add(d)
            Next
        End If
        If qAP.Dateilinks IsNot Nothing AndAlso CType(qAP.Dateilinks, Datentypen.clsBasePositionCollection).Count > 0 Then
            Ziel.Dateilinks = TryCast(Ziel.ParentPositionCollection, clsPositionCollection).CreateDateilinksCollection(Ziel)
            For Each q1 In CType(qAP.Dateilinks, Datentypen.clsBasePositionCollection).Items
                d1 = CType(Ziel.Dateilinks.CreatePosition(False), clsPositionDateilink)
                clsPositionDateilink.WerteUebertragenAlsTemp(d1, q1)
            Next
        End If
        ' Source notes are appended to Ziel.DELNotizen without clearing it first. Each copy is a
        ' new entity owned by Ziel.
        If qAP.DELNotizen IsNot Nothing AndAlso qAP.DELNotizen.Count > 0 Then
            For Each q2 In qAP.DELNotizen
                d2 = New clsAuftrag_Positionen_CUEntity(Ziel)
                d2.CopyToTemp(q2)
                Ziel.DELNotizen.Add(d2)
            Next
        End If
        ' The heating label is only copied into a label Ziel already has; none is created here.
        If qAP.Heatinglabel IsNot Nothing AndAlso Ziel.Heatinglabel IsNot Nothing Then
            Ziel.Heatinglabel.CopyToTemp(qAP.Heatinglabel)
        End If

        If (qAP.STLBBau IsNot Nothing AndAlso Ziel.STLBBau IsNot Nothing) Then
        End If
    End Sub

    ''' <summary>
    ''' Writes a temporary copy back into the real position. BruttoPreis and PosBemerkung go through
    ''' the property setters, so they raise notifications and PosBemerkung marks Dirty. Subpositions
    ''' and file links are rebuilt whenever Quell's collection exists, even an empty one, so an
    ''' empty temp collection empties Ziel's.
    ''' </summary>
    Public Shared Sub WerteUebertragenVonTemp(ByVal Ziel As clsAuftragPosition, ByVal Quell As clsAuftragPosition)
        Dim p As clsUnterposition
        Dim q As clsUnterposition
        Dim p1 As clsPositionDateilink
        Dim q1 As clsPositionDateilink
        Dim d1 As tblAuftrag_Positionen_CU.Auftrag_Positionen_CURow
        Dim q2 As clsAuftrag_Positionen_CUEntity

        clsBaseAuftragPosition.WerteUebertragenVonTemp(Ziel, Quell)
        Ziel.BruttoPreis = Quell.dblBruttoPreis
        Ziel.PosBemerkung = Quell.strPosBemerkung
        If Quell.Unterpositionen IsNot Nothing Then
            Ziel.Unterpositionen = TryCast(Ziel.ParentPositionCollection, clsPositionCollection).CreateUnterposCollection(Ziel)
            For Each q In CType(Quell.Unterpositionen, Datentypen.clsBasePositionCollection).Items
                p = CType(CType(Ziel.Unterpositionen, Datentypen.clsBasePositionCollection).CreatePosition(False), clsUnterposition)
                clsUnterposition.WerteUebertragenVonTemp(p, q)
            Next
        End If
        If Quell.Dateilinks IsNot Nothing Then
            Ziel.Dateilinks = TryCast(Ziel.ParentPositionCollection, clsPositionCollection).CreateDateilinksCollection(Ziel)
            For Each q1 In CType(Quell.Dateilinks, Datentypen.clsBasePositionCollection).Items
                p1 = CType(Ziel.Dateilinks.CreatePosition(False), clsPositionDateilink)
                clsPositionDateilink.WerteUebertragenVonTemp(p1, q1)
            Next
        End If
        ' Each note of Quell is bound via SetRow to a new row from the parent collection's
        ' PosCUDataTable, then runs CopyFromTemp on itself. Ziel.DELNotizen is not touched.
        If Quell.DELNotizen IsNot Nothing Then
            For Each q2 In Quell.DELNotizen
                d1 = CType(Quell.ParentPositionCollection.PosCUDataTable.NewRow, tblAuftrag_Positionen_CU.Auftrag_Positionen_CURow)
                q2.SetRow(d1)
                q2.CopyFromTemp(q2)
            Next
        End If
        ' Runs without a null check, so both positions must have an STLBBau object. KNR(9) is then
        ' cleared, as CopyFrom also does.
        Ziel.STLBBau.CopyFromTemp(Quell.STLBBau)
        Ziel.KNR(9) = ""
    End Sub

    ''' <summary>
    ''' When a data row is bound, the value comes from its TmpFormatZahl column, and a DB null reads
    ''' as 0 through NZ. Without a row, the base value is used.
    ''' </summary>
    Public Overrides Property TmpFormatZahl() As Integer
        Get
            If objRow IsNot Nothing Then
                Return UtilInt.NZ(objRow.Item("TmpFormatZahl"), 0)
            Else
                Return MyBase.TmpFormatZahl
            End If
        End Get
        Set(ByVal value As Integer)
            ' The setter writes to both the row and the base so the two stay equal; without a row,
            ' only the base is set.
            If objRow IsNot Nothing Then
                objRow.Item("TmpFormatZahl") = value
            End If
            MyBase.TmpFormatZahl = value
        End Set
    End Property

    ''' <summary>
    ''' Sources that are not clsBaseAuftragPosition are ignored silently.
    ''' </summary>
    Public Overrides Sub CopyToTemp(ByVal Quell As clsBaseProjektRegiePosition)
        If TypeOf (Quell) Is clsBaseAuftragPosition Then
            WerteUebertragenAlsTemp(Me, CType(Quell, clsBaseAuftragPosition))
        End If
    End Sub

    ''' <summary>
    ''' Any clsAuftragPosition target is accepted here; every other target is left to the base
    ''' class.
    ''' </summary>
    Public Overrides Function CanCopyTo(ByVal Dest As clsBasePosition) As Boolean
        If TypeOf (Dest) Is clsAuftragPosition Then
            Return True
        End If
        Return MyBase.CanCopyTo(Dest)

    End Function

    ''' <summary>
    ''' Reports XML export as not allowed and XML import as always allowed, although CopyTo(XmlNode)
    ''' is implemented below.
    ''' </summary>
    Public Overloads Function CanCopyTo(ByVal Dest As Xml.XmlNode) As Boolean
        Return False
    End Function

    Public Overloads Function CanCopyFrom(ByVal Src As Xml.XmlNode) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' An order-position target receives data, heating label, subpositions, file links and DEL
    ''' notes, with CheckGAEB False. Other targets use the base copy. Both branches end by notifying
    ''' every property of the target.
    ''' </summary>
    Public Overrides Sub CopyTo(ByVal Ziel As clsBasePosition)
        Dim a As clsAuftragPosition

        a = TryCast(Ziel, clsAuftragPosition)
        If a IsNot Nothing Then
            WerteUebertragenZuAuftragPosition(a, ProjektRegieGlobals.TypPositionKopieroptionen.Daten Or ProjektRegieGlobals.TypPositionKopieroptionen.Heatinglabel Or ProjektRegieGlobals.TypPositionKopieroptionen.Unterpositionen Or ProjektRegieGlobals.TypPositionKopieroptionen.DateilinksKopieren Or ProjektRegieGlobals.TypPositionKopieroptionen.DELNotizen, False)
        Else
            MyBase.CopyTo(Ziel)
        End If
        Ziel.NotifyAllPropertiesChanged()
    End Sub

    ''' <summary>
    ''' Builds the connector list shared by CopyTo(XmlNode) and CopyFrom(XmlNode), so export and
    ''' import always cover the same properties. The base entries come first. The loops add
    ''' Kurz1–Kurz9 and EPANTEL1–EPANTEL6, which are paired with EPAnteil1–EPAnteil6.
    ''' </summary>
    Public Overrides Function XMLExportDefinition(Optional ByVal Art As Integer = 0) As ObjectModel.Collection(Of Datentypen.clsXMLObjectPropertyConnector)
        Dim c As ObjectModel.Collection(Of clsXMLObjectPropertyConnector)
        Dim i As Integer

        c = MyBase.XMLExportDefinition(Art)
        With c
            .Add(New clsXMLObjectPropertyConnector(Me, NameOf(LfdNummer), ""))
            .Add(New clsXMLObjectPropertyConnector(Me, NameOf(LfdZaehler), 0))
            .Add(New clsXMLObjectPropertyConnector(Me, NameOf(NACHTRKZ), ""))
            .Add(New clsXMLObjectPropertyConnector(Me, NameOf(OZ), ""))
            For i = 1 To 9
                .Add(New clsXMLObjectPropertyConnector(Me, "Kurz" & i, ""))
            Next
            .Add(New clsXMLObjectPropertyConnector(Me, "Kennung", 0))
            .Add(New clsXMLObjectPropertyConnector(Me, NameOf(ProzentZuAbschlag), 0.0))
            .Add(New clsXMLObjectPropertyConnector(Me, "ZuschlagAufLohnMatBeides", "ZuschlagAuf", 0))
            .Add(New clsXMLObjectPropertyConnector(Me, "ZuschlagNormAltEvtlKennung", "ZuschlagAVKennung", 0))
            .Add(New clsXMLObjectPropertyConnector(Me, NameOf(VonLfdZaehler), 0))
            .Add(New clsXMLObjectPropertyConnector(Me, NameOf(BisLfdZaehler), 0))
            .Add(New clsXMLObjectPropertyConnector(Me, "AUSNR", "GAEB_BezugAusfNr", ""))
            .Add(New clsXMLObjectPropertyConnector(Me, NameOf(GAEB_FrMenge), False))
            .Add(New clsXMLObjectPropertyConnector(Me, NameOf(OZ28), "GAEB_BezugOZ", ""))
            .Add(New clsXMLObjectPropertyConnector(Me, NameOf(ZZ3), "GAEB_ZZGruppeNr", ""))
            .Add(New clsXMLObjectPropertyConnector(Me, NameOf(ZZ4), "GAEB_ZZLfdNr", ""))
            .Add(New clsXMLObjectPropertyConnector(Me, NameOf(EPAUFGL), "GAEB_EPAufgl", False))
            .Add(New clsXMLObjectPropertyConnector(Me, NameOf(STLNR), "GAEB_StLNr", ""))
            For i = 1 To 6
                .Add(New clsXMLObjectPropertyConnector(Me, $"EPANTEL{i}", $"EPAnteil{i}", 0.0))
            Next
            .Add(New clsXMLObjectPropertyConnector(Me, NameOf(Unterpositionen), NameOf(Unterpositionen), Nothing))
            .Add(New clsXMLObjectPropertyConnector(Me, NameOf(Heatinglabel), Nothing))
        End With
        Return c
    End Function

    Public Overrides Sub CopyTo(ByVal Ziel As Xml.XmlNode)
        Dim e As Xml.XmlNode

        ' Blank-line rows are skipped. Every other position becomes one "Position" element
        ' appended under Ziel.
        If Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.Z_Leerzeilen Then
            e = Ziel.OwnerDocument.CreateElement("Position")
            Ziel.AppendChild(e)
            clsXMLObjectPropertyConnector.DoExport(XMLExportDefinition, e)
        End If
    End Sub

    ''' <summary>
    ''' Import uses the same definition list as export, so a property added there is read back too.
    ''' </summary>
    Public Overrides Sub CopyFrom(ByVal Quelle As Xml.XmlNode)
        clsXMLObjectPropertyConnector.DoImport(XMLExportDefinition, Quelle)
    End Sub

    ''' <summary>
    ''' Implements the interface hook that decides whether an imported value is taken over.
    ''' LfdZaehler and LfdNummer, matched in any letter case, are rejected, so imported XML never
    ''' overwrites the position's numbering. Every other value is passed through unchanged.
    ''' </summary>
    Public Function WertVonXMLUebernehmen(Wert As Object, PropertyName As String, ByRef SetToWert As Object) As Boolean Implements IObjectXMLPropertyConnector.WertVonXMLUebernehmen
        If PropertyName = "LfdZaehler" OrElse PropertyName = NameOf(LfdNummer) Then
            Return False
        End If

        SetToWert = Wert
        Return True
    End Function

    ''' <summary>
    ''' Any clsAuftragPosition source is accepted; other sources are decided by the base class.
    ''' </summary>
    Public Overrides Function CanCopyFrom(ByVal Src As clsBasePosition) As Boolean
        If TypeOf (Src) Is clsAuftragPosition Then
            Return True
        End If
        Return MyBase.CanCopyFrom(Src)

    End Function

    ''' <summary>
    ''' Dispatches on the source type. An order position pushes its own values into Me using the
    ''' caller's options. A Regie small-part element goes through CopyFromRegiePosition, and
    ''' anything else goes to the base. KNR(9) is cleared after every branch.
    ''' </summary>
    Public Overrides Sub CopyFrom(ByVal P As clsBasePosition, ByVal CheckGAEB As Boolean, ByVal Kopieroptionen As ProjektRegieGlobals.TypPositionKopieroptionen)
        Dim ap As clsAuftragPosition

        ap = TryCast(P, clsAuftragPosition)
        If ap IsNot Nothing Then
            ap.WerteUebertragenZuAuftragPosition(Me, Kopieroptionen, CheckGAEB)
        ElseIf TypeOf (P) Is Regieauftrag.Datenzugriff.clsKleinteilElementeEntity Then
            CopyFromRegiePosition(CType(P, Regieauftrag.Datenzugriff.clsKleinteilElementeEntity), True, True)
        Else
            MyBase.CopyFrom(P, CheckGAEB, Kopieroptionen)
        End If
        Me.KNR(9) = ""
    End Sub

    ''' <summary>
    ''' Runs the base init, then gives the position new file-link and subposition collections. The
    ''' parent collection must be a clsPositionCollection.
    ''' </summary>
    Public Overloads Shared Sub Init(ByVal Pos As clsAuftragPosition)

        clsBaseAuftragPosition.Init(Pos)
        Pos.Dateilinks = TryCast(Pos.ParentPositionCollection, clsPositionCollection).CreateDateilinksCollection(Pos)
        Pos.Unterpositionen = TryCast(Pos.ParentPositionCollection, clsPositionCollection).CreateUnterposCollection(Pos)
    End Sub

    Public Overrides Sub Init()
        Init(Me)
    End Sub

    ''' <summary>
    ''' Drops the cached reference-position list and raises a change for GAEB_ListeBedarfPositionen
    ''' so that bound views rebuild it.
    ''' </summary>
    Public Overrides Sub InitEingrenzungsCollections()
        MyBase.InitEingrenzungsCollections()
        objListeBezugPositionen = Nothing
        PropertyChanged("GAEB_ListeBedarfPositionen")

    End Sub

    ''' <summary>
    ''' Two positions count as equal only when both LfdZaehler and LfdNummer match.
    ''' </summary>
    Public Overrides Function Gleich(ByVal P As clsBaseAuftragPosition) As Boolean

        Return P.LfdZaehler = LfdZaehler AndAlso P.LfdNummer = LfdNummer
    End Function

    ''' <summary>
    ''' Orders strictly by LfdNummer. For example, numbers 5 and 5 return False both ways, and
    ''' LfdZaehler is ignored.
    ''' </summary>
    Public Overrides Function LiegtVor(ByVal P As clsBaseAuftragPosition) As Boolean

        Return Me.LfdNummer < P.LfdNummer
    End Function

    ''' <summary>
    ''' The selected quantity field is stored on the parent collection, so all positions in one
    ''' collection share it. Without a parent, the getter falls back to "Menge".
    ''' </summary>
    Public Overrides Property AktAnzeigeMengenFeld() As String
        Get
            If ParentPositionCollection IsNot Nothing Then
                Return ParentPositionCollection.AktAnzeigeMengenFeld
            Else
                Return NameOf(Menge)
            End If
        End Get
        Set(ByVal value As String)
            ' An empty string also equals Nothing here, so both reset the field to Menge. The
            ' setter needs a parent collection.
            If value = Nothing Then
                value = NameOf(Menge)

            End If
            ' Maps display labels to property names: "Aufmaß" becomes MengeAufmass and
            ' "Lieferschein" becomes MengeLieferschein. Any other value is stored as given.
            If value = "Aufmaß" Then
                ParentPositionCollection.AktAnzeigeMengenFeld = NameOf(MengeAufmass)
            ElseIf value = "Lieferschein" Then
                ParentPositionCollection.AktAnzeigeMengenFeld = NameOf(MengeLieferschein)
            Else
                ParentPositionCollection.AktAnzeigeMengenFeld = value
            End If
        End Set
    End Property

    Public Property PosBemerkungBackgroundLoad() As Boolean
        Get
            Return blnPosBemerkungBackgroundLoad
        End Get
        Set(ByVal value As Boolean)

            ' Only the switch from True to False raises a remark notification, and only for a
            ' non-empty remark. Reading PosBemerkung here can trigger its lazy database load.
            If Not value AndAlso blnPosBemerkungBackgroundLoad Then
                blnPosBemerkungBackgroundLoad = value
                If PosBemerkung <> "" Then
                    PropertyChanged("PosBemerkung", False)
                End If
            Else
                blnPosBemerkungBackgroundLoad = value

            End If


        End Set
    End Property

    Public ReadOnly Property PosBemerkungVorhanden() As Boolean
        Get
            ' Reports no remark while a background load is flagged, whatever the remark holds.
            If PosBemerkungBackgroundLoad Then Return False
            Return PosBemerkung <> ""

        End Get
    End Property

    ''' <summary>
    ''' The getter queries the remark table at most once per load cycle. blnPosBemerkungGelesen is
    ''' set even when no row or a Nothing table comes back, so missing remarks are not re-queried.
    ''' Once a row is loaded, its Bemerkung column is the value; otherwise strPosBemerkung is.
    ''' </summary>
    Public Overloads Overridable Property PosBemerkung() As String
        Get
            Dim t As Object

            If objRowPosBemerkung Is Nothing Then
                If blnPosBemerkungGelesen Then
                    Return strPosBemerkung
                Else
                    t = PosBemerkungDataTable()
                    If t IsNot Nothing Then
                        If t.Rows.Count > 0 Then
                            objRowPosBemerkung = t.rows(0)
                        End If
                    End If
                    blnPosBemerkungGelesen = True
                    PropertyChanged("PosBemerkungVorhanden", False)
                    If objRowPosBemerkung Is Nothing Then
                        Return strPosBemerkung
                    End If
                End If
            End If
            Return objRowPosBemerkung.Item("Bemerkung").ToString
        End Get
        Set(ByVal value As String)
            ' Writes to the loaded row if there is one, otherwise to the in-memory string that
            ' SavePosBemerkung later inserts. Either way the position is marked Dirty.
            If objRowPosBemerkung Is Nothing Then
                strPosBemerkung = value
            Else
                objRowPosBemerkung.Item("Bemerkung") = value
            End If
            PropertyChanged(NameOf(PosBemerkung))
            PropertyChanged(NameOf(PosBemerkungVorhanden))
            Dirty = True

        End Set
    End Property

    ''' <summary>
    ''' The table choice depends on the current AuftragStatus. Table 2 is keyed with SonstKey; table
    ''' 1 is keyed without it and uses AuftragStatusFürUnterpos.
    ''' </summary>
    Private Function PosBemerkungDataAdapter()
        If EvrovanProjektauftrag.SonstKeyRelevant(AuftragStatus, False) Then
            Return New Auftrag_Pos_Bemerkung_2TableAdapter
        Else
            Return New Auftrag_Pos_Bemerkung_1TableAdapter
        End If
    End Function

    ''' <summary>
    ''' Any query exception returns Nothing, which the PosBemerkung getter treats as "no stored
    ''' remark".
    ''' </summary>
    Private Function PosBemerkungDataTable()
        Try
            If EvrovanProjektauftrag.SonstKeyRelevant(AuftragStatus, False) Then
                Return CType(PosBemerkungDataAdapter(), Auftrag_Pos_Bemerkung_2TableAdapter).GetDataByAuftragNrStatusSonstKeyLfdZaehler(AuftragNr, AuftragStatus, LfdZaehler, SonstKey)
            Else
                Return CType(PosBemerkungDataAdapter(), Auftrag_Pos_Bemerkung_1TableAdapter).GetDataByAuftragNrStatusLfdZaehler(AuftragNr, AuftragStatusFürUnterpos, LfdZaehler)
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Without a loaded row, a non-empty in-memory remark is inserted as a new row in the table
    ''' matching the status, and the string is cleared because the row now holds the text. An empty
    ''' string inserts nothing.
    ''' </summary>
    Public Sub SavePosBemerkung()
        Dim a As Object

        If objRowPosBemerkung Is Nothing Then
            If strPosBemerkung <> "" Then
                If EvrovanProjektauftrag.SonstKeyRelevant(AuftragStatus, False) Then
                    Dim ad As New Auftrag_Pos_Bemerkung_2TableAdapter
                    Dim d As New tblAuftrag_Pos_Bemerkung_2.Auftrag_Pos_Bemerkung_2DataTable
                    objRowPosBemerkung = d.AddAuftrag_Pos_Bemerkung_2Row(AuftragNr, AuftragStatus, LfdZaehler, SonstKey, strPosBemerkung)
                    ad.Update(d)
                Else
                    Dim ad As New Auftrag_Pos_Bemerkung_1TableAdapter
                    Dim d As New tblAuftrag_Pos_Bemerkung_1.Auftrag_Pos_Bemerkung_1DataTable
                    objRowPosBemerkung = d.AddAuftrag_Pos_Bemerkung_1Row(AuftragNr, AuftragStatusFürUnterpos, LfdZaehler, strPosBemerkung)
                    ad.Update(d)
                End If
                PropertyChanged("PosBemerkungVorhanden")
                strPosBemerkung = ""
            End If
        Else
            ' A row whose remark was emptied is deleted. The update then writes the insert, change
            ' or delete.
            If objRowPosBemerkung.Item("Bemerkung").ToString = "" Then
                objRowPosBemerkung.Delete()
            End If
            ' The adapter is late-bound and chosen from the current status, so it must match the
            ' table the row was loaded from.
            a = PosBemerkungDataAdapter()
            a.Update(objRowPosBemerkung.Table)
            ' Resets the row and the read flag so the next read of PosBemerkung reloads from the
            ' database.
            objRowPosBemerkung = Nothing
            blnPosBemerkungGelesen = False
            PropertyChanged("PosBemerkungVorhanden")
        End If
    End Sub

    Public Overrides Property Unterpositionen() As ProjektRegieauftrag.Basis.clsBasePositionCollection
        Get
            ' Creates the collection on first access when a parent exists and links it to the
            ' project order. Exceptions are swallowed, which leaves Nothing.
            If MyBase.Unterpositionen Is Nothing AndAlso ParentPositionCollection IsNot Nothing Then
                Try
                    MyBase.Unterpositionen = TryCast(ParentPositionCollection, clsPositionCollection).CreateUnterposCollection(Me)
                    CType(MyBase.Unterpositionen, clsUnterpositionCollection).Projektauftrag = Projektauftrag
                Catch ex As Exception

                End Try
            End If
            Return MyBase.Unterpositionen
        End Get
        Set(ByVal value As ProjektRegieauftrag.Basis.clsBasePositionCollection)
            ' Setting the collection raises UnterpositionenCol so bindings to the item list
            ' refresh.
            MyBase.Unterpositionen = value
            PropertyChanged("UnterpositionenCol", False)
        End Set
    End Property

    Public Property UnterpositionenCol As Object
        Get
            ' Goes through the Unterpositions getter, so reading or writing the items may create
            ' the collection first.
            If Unterpositionen IsNot Nothing Then
                Return CType(Unterpositionen, Datentypen.clsBasePositionCollection).Items
            End If
            Return Nothing
        End Get
        Set(value As Object)
            If Unterpositionen IsNot Nothing Then
                CType(Unterpositionen, Datentypen.clsBasePositionCollection).Items = value
            End If
            PropertyChanged("UnterpositionenCol", False)
        End Set
    End Property

    Public Overridable Sub SaveUnterpositionen()
        ' Checks MyBase directly so that saving never triggers the lazy creation of an empty
        ' collection.
        If MyBase.Unterpositionen IsNot Nothing Then
            CType(Unterpositionen, Datentypen.clsBasePositionCollection).SaveDataTableToDB()
        End If
    End Sub

    Public ReadOnly Property AnzahlUnterpositionen() As Integer
        Get
            ' Reads through the lazy getter, so it may create the collection; without one it
            ' returns 0.
            If Unterpositionen IsNot Nothing Then
                Return CType(Unterpositionen, Datentypen.clsBasePositionCollection).Count
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property AnzahlDateilinks() As Integer
        Get
            ' Assumes Dateilinks exists, as Init ensures.
            Return CType(Dateilinks, Datentypen.clsBasePositionCollection).Count
        End Get
    End Property

#End Region


End Class
