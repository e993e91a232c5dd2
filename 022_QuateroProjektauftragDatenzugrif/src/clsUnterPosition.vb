' Models one sub-position under a parent order position. Its fields live in private backing fields
' until the object is bound to a DataRow. From then on they are read from and written to that row,
' which belongs to one of two sub-position tables picked by order status. Many values come from
' the parent: flat-rate and no-charge flags, surcharge settings, OZ numbering and the project
' order. Related heating-label, DEL-note, stock-booking and ordering data is filtered once from
' tables held by the parent's collection and then cached. Price-relevant setters push totals to
' the parent through CalcUPos2Position unless ParentPosUpdateUnterdrücken is set, and copy, undo
' and article import set that flag while they run.
Option Compare Text
Imports Quatero.Basis
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Basis.Datentypen.UtilDouble
Imports Quatero.Artikel.Daten.Sätze
Imports Quatero.Drucken.Allgemein
Imports Quatero.GOBD
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Strings

''' <summary>
''' Instances are identified by AuftragNr, Status, SonstKey, LfdZaehler and UPos_LfdNummer, as
''' Gleich and LiegtVor compare them. LfdZaehler is stamped from the parent position when the row is
''' created.
''' </summary>
<Serializable()>
Public Class clsUnterposition
    Inherits clsBaseAuftragPosition
    Implements Global.Quatero.Kostenueberwachung.Datenzugriff.IReadFromArtikelSuche

    ''' <summary>
    ''' Cache for BestellwesenDetailInfos. It is only assigned in that getter, so rows added to
    ''' BestellwesenDaten after the first read are not seen by this instance.
    ''' </summary>
    Private objBestellwesenInfos As List(Of clsBestellwesenInfoRow)

    Public Overrides Property OhneBerechnung As Boolean
        Get
            ' The result depends only on the parent: True when the parent is no-charge or has
            ' inherited no-charge entries. With no parent it is False. The value stored by the
            ' setter is never read here.
            If ParentPos Is Nothing = False AndAlso (ParentPos.OhneBerechnung OrElse ParentPos.AnzahlGeerbtOhneBerechnung > 0) Then
                Return True
            End If
            Return False
        End Get
        Set(value As Boolean)
            MyBase.OhneBerechnung = value
        End Set
    End Property

    Public Overrides ReadOnly Property Lagerbuchungen As System.Collections.IList
        Get
            If objLagerbuchungen Is Nothing Then
                ' Loaded on first access and cached. A booking matches on the parent counter
                ' (LfdZaehler) plus this sub-position's number (UPos_LfdNr). This reads this
                ' object's own ParentPositionCollection, while other lookups go through ParentPos.
                objLagerbuchungen = (From s In ParentPositionCollection.PosLagerbuchungen Where s("LfdZaehler") = LfdZaehler AndAlso s("UPos_LfdNr") = UPos_LfdNummer).ToList
            End If
            Return objLagerbuchungen
        End Get
    End Property

    Public Overrides ReadOnly Property BestellwesenDetailInfos As List(Of clsBestellwesenInfoRow)
        Get
            If objBestellwesenInfos Is Nothing Then
                ' Unlike the stock bookings, ordering rows are matched on UPosLfdZaehler, not on
                ' UPos_LfdNummer.
                objBestellwesenInfos = (From s In ParentPos.ParentPositionCollection.BestellwesenDaten Where s.LfdZaehler = LfdZaehler AndAlso s.BestellElemente_UPosLfdZaehler = UPosLfdZaehler).ToList
            End If
            Return objBestellwesenInfos
        End Get
    End Property

    Public Overrides Function ToString() As String
        ' The Integer is converted implicitly, so number 3 gives "3" without the zero padding of
        ' UPos_LfdNummerFormatiert.
        Return UPos_LfdNummer
    End Function

    Public Overrides Property Pauschal() As Boolean
        Get
            ' Always follows the parent, and the setter has an empty body, so assigning Pauschal
            ' has no effect.
            If ParentPos Is Nothing = True Then Return False
            Return ParentPos.Pauschal
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    Public Shadows Property ParentPos As clsAuftragPosition
        Get
            Return MyBase.ParentPos
        End Get
        Set(ByVal value As clsAuftragPosition)
            MyBase.ParentPos = value
        End Set
    End Property

    Public Overrides Function XMLExportDefinition(Optional ByVal Art As Integer = 0) As ObjectModel.Collection(Of Datentypen.clsXMLObjectPropertyConnector)
        ' Appends LfdNummer, Kurztext and Heatinglabel after the base class entries, so the
        ' exported order is base properties first.
        Dim DeutschTexte As ObjectModel.Collection(Of Datentypen.clsXMLObjectPropertyConnector) = MyBase.XMLExportDefinition(Art)
        DeutschTexte.Add(New Datentypen.clsXMLObjectPropertyConnector(Me, NameOf(LfdNummer), ""))
        DeutschTexte.Add(New Datentypen.clsXMLObjectPropertyConnector(Me, NameOf(Kurztext), ""))
        DeutschTexte.Add(New Datentypen.clsXMLObjectPropertyConnector(Me, NameOf(Heatinglabel), Nothing))
        Return DeutschTexte
    End Function

    Public Overrides Sub CopyTo(Ziel As Xml.XmlNode)
        Dim xNeu As Xml.XmlNode
        ' Each call adds a new "Unterposition" child element under Ziel and fills it from
        ' XMLExportDefinition. Calling it twice produces two elements.
        xNeu = Ziel.OwnerDocument.CreateElement("Unterposition")

        Ziel.AppendChild(xNeu)

        Datentypen.clsXMLObjectPropertyConnector.DoExport(XMLExportDefinition(), xNeu)
    End Sub

    Public Overrides Sub CopyFrom(Quelle As Xml.XmlNode)
    End Sub

    Public Overrides Function XMLExportProperty(P As System.Reflection.PropertyInfo) As Boolean
        If MyBase.XMLExportProperty(P) = True Then Return True
        Return False
    End Function

    Public Overrides ReadOnly Property Heatinglabel As Object
        Get
            ' Lazy load. For a stored order (AuftragStatus > 0), the first HL row with this
            ' LfdZaehler and number is wrapped. Otherwise an entity without a row is created, and
            ' SaveChangesHeatingLabel inserts a row for it only if DatenGewählt is set.
            If objHeatinglabel Is Nothing Then
                If ParentPos.ParentPositionCollection.AuftragStatus > 0 Then
                    ' The condition uses And, so both comparisons are always evaluated. Count and
                    ' First each enumerate the query.
                    Dim x = (From s In ParentPos.ParentPositionCollection.PosUPosHLDataTable.AsEnumerable Select CType(s, tblAuftrag_Positionen_UPos_HL.Auftrag_Positionen_UPos_HLRow)).Where(Function(s) s.LfdZaehler = LfdZaehler And s.LfdNummer = UPos_LfdNummer).Select(Function(s) s)
                    If x.Count > 0 Then
                        objHeatinglabel = New clsAuftrag_Positionen_UPos_HLEntity(Me, CType(x.First, tblAuftrag_Positionen_UPos_HL.Auftrag_Positionen_UPos_HLRow))
                    Else
                        objHeatinglabel = New clsAuftrag_Positionen_UPos_HLEntity(Me)
                    End If
                Else
                    objHeatinglabel = New clsAuftrag_Positionen_UPos_HLEntity(Me)
                End If
            End If

            Return objHeatinglabel
        End Get
    End Property

    ''' <summary>
    ''' Writes through a new table adapter on the parent collection's shared HL table. Untouched
    ''' labels (never loaded, or Unchanged rows) cause no database call.
    ''' </summary>
    Public Overrides Sub SaveChangesHeatingLabel(Optional KeineArtikelUpdateFrage As Boolean = False)
        'Falls DErObjekt Geladen wurde, wird es gespeichert.
        'Wurde es vorher nicht geladen, geht der Wert nicht verloren, er steht immer
        'noch in der Unterposition.

        If objHeatinglabel Is Nothing = False Then

            Dim va As New tblAuftrag_Positionen_UPos_HLTableAdapters.Auftrag_Positionen_UPos_HLTableAdapter

            If objHeatinglabel.Row Is Nothing Then
                ' A label with no row is stored only when data was chosen. The temp values are
                ' copied into a new row, the row gets this sub-position's keys, it is added to the
                ' shared table, and the whole table is updated.
                If objHeatinglabel.DatenGewählt = True Then
                    Dim Row = ParentPos.ParentPositionCollection.PosUPosHLDataTable.NewAuftrag_Positionen_UPos_HLRow
                    objHeatinglabel.Row = Row
                    objHeatinglabel.CopyFromTemp(objHeatinglabel)

                    Row.AuftragNr = AuftragNr
                    Row.AuftragStatus = AuftragStatus
                    Row.LfdZaehler = LfdZaehler
                    Row.LfdNummer = UPos_LfdNummer

                    ParentPos.ParentPositionCollection.PosUPosHLDataTable.AddAuftrag_Positionen_UPos_HLRow(Row)
                    va.Update(ParentPos.ParentPositionCollection.PosUPosHLDataTable)

                End If

            ElseIf objHeatinglabel.Row.RowState <> DataRowState.Unchanged Then
                ' A changed label with Produkttyp 0 that is not label-relevant is deleted from the
                ' database. The cache is then cleared, so the next Heatinglabel read finds no row
                ' and returns a fresh empty entity.
                If objHeatinglabel.Produkttyp = 0 AndAlso objHeatinglabel.HeizungslabelRelevant = False Then
                    objHeatinglabel.Row.Delete()
                    va.Update(ParentPos.ParentPositionCollection.PosUPosHLDataTable)
                    objHeatinglabel = Nothing
                Else
                    va.Update(ParentPos.ParentPositionCollection.PosUPosHLDataTable)
                End If

                ' ArtikelHeatinglabelAktualisieren returns False in this class, so UpdateArtikel
                ' is only reached when a derived class overrides it.
                If KeineArtikelUpdateFrage = False Then
                    If ArtikelHeatinglabelAktualisieren() Then
                        Heatinglabel.UpdateArtikel(HKZ, BestellNummer)
                    End If
                End If
            End If
        End If

    End Sub

    Protected Overrides Function ArtikelHeatinglabelAktualisieren() As Boolean
        Return False
    End Function

    Public Overrides ReadOnly Property DELNotizen
        Get
            ' Loaded once from the CU rows that match LfdZaehler and this number. The handler is
            ' attached only after the loop, so the Add calls made while loading do not pass
            ' through DELNotizenCollectionChanged and insert rows a second time.
            If objDELNotizen Is Nothing Then
                objDELNotizen = New ObjectModel.ObservableCollection(Of clsAuftrag_Positionen_UPos_CUEntity)
                Dim x = (From s In ParentPos.ParentPositionCollection.PosUPosCUDataTable.AsEnumerable Select CType(s, tblAuftrag_Positionen_UPos_CU.Auftrag_Positionen_UPos_CURow)).Where(Function(s) s.LfdZaehler = LfdZaehler And s.LfdNummer = UPos_LfdNummer).Select(Function(s) s)
                For Each a As tblAuftrag_Positionen_UPos_CU.Auftrag_Positionen_UPos_CURow In x
                    objDELNotizen.Add(New clsAuftrag_Positionen_UPos_CUEntity(Me, a))
                Next
                AddHandler CType(objDELNotizen, ObjectModel.ObservableCollection(Of clsAuftrag_Positionen_UPos_CUEntity)).CollectionChanged, AddressOf DELNotizenCollectionChanged
            End If
            Return objDELNotizen
        End Get
    End Property

    ''' <summary>
    ''' Handles only single-item adds and single-item removals. Events with several items, and
    ''' replace or reset actions, leave the CU table as it is.
    ''' </summary>
    Private Sub DELNotizenCollectionChanged(sender As Object, e As Specialized.NotifyCollectionChangedEventArgs)
        If e.NewItems Is Nothing = False AndAlso e.NewItems.Count = 1 Then
            Dim nb As clsAuftrag_Positionen_UPos_CUEntity = TryCast(e.NewItems.Item(0), clsAuftrag_Positionen_UPos_CUEntity)
            If nb Is Nothing = False Then
                ' A note added without a row gets a new row from this collection's CU table and
                ' its temp values. Its Preisbasis is set to the collection's current DEL notation,
                ' which MaterialRohstoffZuschlag later compares against.
                If nb.Row Is Nothing = True Then
                    Dim Row As tblAuftrag_Positionen_UPos_CU.Auftrag_Positionen_UPos_CURow
                    Row = CType(ParentPositionCollection, clsUnterpositionCollection).PosUPosCUDataTable.NewRow
                    nb.Row = Row
                    nb.CopyFromTemp(nb)
                    nb.Preisbasis = ParentPos.ParentPositionCollection.DELNotiz(nb.MaterialArt).DELNotiz
                End If
                ' MaterialArt 0 is replaced by the first code from 18 to 33 not yet used in the
                ' collection. For example, with 18 and 19 taken, the note gets 20. If all 16 codes
                ' are taken, it stays 0.
                If nb.MaterialArt = 0 Then
                    For pr As Integer = 18 To 33
                        Dim treffer As IEnumerable(Of clsAuftrag_Positionen_UPos_CUEntity) = (From s As clsAuftrag_Positionen_UPos_CUEntity In CType(DELNotizen, ObjectModel.ObservableCollection(Of clsAuftrag_Positionen_UPos_CUEntity)) Where s.MaterialArt = pr)
                        If treffer.ToList.Count = 0 Then
                            nb.MaterialArt = pr
                            Exit For
                        End If
                    Next
                End If
                ' Stamps the order keys from this sub-position before the row joins the shared CU
                ' table.
                nb.AuftragStatus = AuftragStatus
                nb.AuftragNr = AuftragNr
                nb.SonstKey = SonstKey
                nb.LfdZaehler = LfdZaehler
                ParentPos.ParentPositionCollection.PosUPosCUDataTable.AddAuftrag_Positionen_UPos_CURow(nb.Row)
            End If
        ElseIf e.OldItems Is Nothing = False AndAlso e.OldItems.Count = 1 Then
            Dim nb As clsAuftrag_Positionen_UPos_CUEntity = TryCast(e.OldItems.Item(0), clsAuftrag_Positionen_UPos_CUEntity)
            ' A removed note takes its row out of the shared CU table.
            ParentPos.ParentPositionCollection.PosUPosCUDataTable.RemoveAuftrag_Positionen_UPos_CURow(nb.Row)
        End If
    End Sub

    Public Overrides ReadOnly Property MaterialRohstoffBeschaffungskosten As Double
        Get
            ' Only calculated when the collection's options enable raw-material surcharges;
            ' otherwise 0. Each note adds DELNotiz·(1+BezugskostenAnteil)/100·Gewicht/100.
            ' Example: notation 800, share 0.05, weight 50 gives 840/100·50/100 = 4.2.
            If ParentPos.ParentPositionCollection.KalkulationOptionen.MaterialEKRohstoffZuschlaegeKalkulieren Then
                MaterialRohstoffBeschaffungskosten = 0
                For Each nb In (DELNotizen)
                    With ParentPositionCollection.DELNotiz(CType(nb.MaterialArt, clsAuftrag_DEL_Notierung.TypDELNotizMaterialien))
                        MaterialRohstoffBeschaffungskosten = MaterialRohstoffBeschaffungskosten + .DELNotiz * (1 + .BezugskostenAnteil) / 100 * nb.Gewicht / 100
                    End With
                Next
            Else
                MaterialRohstoffBeschaffungskosten = 0
            End If
        End Get
    End Property

    Public Overrides ReadOnly Property MaterialRohstoffZuschlag As Double
        Get
            ' Per note, the surcharge is the gap between the current notation including
            ' procurement share and the Preisbasis stored when the note was added, scaled by
            ' weight. Example: 800, 0.05, base 700, weight 50 gives 50/100·(840−700)/100 = 0.7. It
            ' is 0 when the option is off.
            If ParentPos.ParentPositionCollection.KalkulationOptionen.MaterialEKRohstoffZuschlaegeKalkulieren Then
                MaterialRohstoffZuschlag = 0
                For Each nb In (DELNotizen)
                    With ParentPositionCollection.DELNotiz(CType(nb.MaterialArt, clsAuftrag_DEL_Notierung.TypDELNotizMaterialien))
                        MaterialRohstoffZuschlag = MaterialRohstoffZuschlag + nb.Gewicht / 100 * ((.DELNotiz * (1 + .BezugskostenAnteil) - nb.Preisbasis) / 100)
                    End With
                Next
            Else
                MaterialRohstoffZuschlag = 0
            End If
        End Get
    End Property

    Public Overrides Sub UpdatePreisAusgabe()
        MyBase.UpdatePreisAusgabe()
        ' After the base update, totals are pushed to the parent through the sub-position
        ' collection, unless this object's suppression flag is set.
        If ParentPosUpdateUnterdrücken = False Then CType(ParentPositionCollection, clsUnterpositionCollection).CalcUPos2Position(True, True)
    End Sub

    Public Overrides ReadOnly Property LohnNetto As Double
        Get
            If Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_StundenLohn Then
                ' Only hourly-wage lines differ. With SelbstkostenWieBeiLohnminuten the empty Case
                ' falls through to the base value; any other setting returns the order-wide
                ' average net wage.
                Select Case ParentPositionCollection.KalkulationOptionen.StundenlohnKalkulationArt
                    Case clsProjekauftragKalkulationVorgaben.TypStundenLohnKalkart.SelbstkostenWieBeiLohnminuten
                    Case Else
                        Return ParentPos.ParentPositionCollection.Gesamtkalkulation.MittelwertKalkDetails.LohnNettoSchnitt
                End Select
            End If
            Return MyBase.LohnNetto
        End Get
    End Property

    Public Overrides Property LohnEKEP As Double
        Get
            ' Hourly cost rate: (rate per hour − allowance) is stripped of wage overhead and
            ' general overhead, wage overhead is added back, then the allowance. Example: 1 per
            ' minute (60/h), allowance 0, LohngebKosten 20, Gemeinkosten 30 gives 60/1.5·1.2 = 48.
            ' Thirty Lohnminuten then give 24, plus StundenBetrag.
            LohnEKEP = Lohnminuten / 60 * ((PreisProLohnMinute * 60 - AuslösungProStd) / (1 + LohngebKosten / 100 + Gemeinkosten / 100) * (1 + LohngebKosten / 100) + AuslösungProStd) + StundenBetrag
            ' For hourly-wage lines the base value is increased, either by the price less an
            ' overhead correction or by the average purchase wage.
            If Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_StundenLohn Then
                If ParentPos.ParentPositionCollection.KalkulationOptionen.StundenlohnKalkulationArt = clsProjekauftragKalkulationVorgaben.TypStundenLohnKalkart.GemeinkostenWieBeiLohnminuten Then
                    With ParentPos.ParentPositionCollection.Gesamtkalkulation
                        Debug.Print(.MittelwertKalkDetails.GemeinkostenProzentSchnitt)
                        Debug.Print(.MittelwertKalkDetails.LohnGebKostenProzentSchnitt)
                        Debug.Print(Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(Menge * (EP * Multi - AuslösungProStd), 2))
                        ' The rounded line amount is divided by 1 + the averaged overhead
                        ' fractions (used without /100) and scaled to the general-overhead share
                        ' per unit. Example: Menge 2, EP 50, Multi 1, allowance 0, averages 0.3
                        ' and 0.2 give 100/1.5·0.3/2 = 10, so 40 is added. Menge 0 yields NaN
                        ' because these are Double divisions.
                        Dim GKKorr = Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(Menge * (EP * Multi - AuslösungProStd), 2) / (1 + .MittelwertKalkDetails.GemeinkostenProzentSchnitt + .MittelwertKalkDetails.LohnGebKostenProzentSchnitt) * .MittelwertKalkDetails.GemeinkostenProzentSchnitt / Menge
                        LohnEKEP = LohnEKEP + (EP * Multi - GKKorr)
                    End With
                Else
                    LohnEKEP = LohnEKEP + ParentPos.ParentPositionCollection.Gesamtkalkulation.MittelwertKalkDetails.LohnEKSchnitt
                End If
            ElseIf Zeilentyp = 140 Then
                'Bei Unterpositionen muss der Gemeinkostenanteil aus der Unterpos. heraus gerechnet werden
                'eine relaistische Kalkulation ist nun mal an den Lohnminuten festgemacht.
                If ParentPos.ParentPositionCollection.KalkulationOptionen.StundenlohnKalkulationArt = clsProjekauftragKalkulationVorgaben.TypStundenLohnKalkart.GemeinkostenWieBeiLohnminuten Then
                    ' For line type 140 the base value is replaced, not added to. The price per
                    ' unit is reduced by its general-overhead share, using the allowance per work
                    ' value instead of per hour.
                    With ParentPos.ParentPositionCollection.Gesamtkalkulation
                        Dim GKKorr = (EP * Multi - AuslösungProAW()) / (1 + .MittelwertKalkDetails.GemeinkostenProzentSchnitt + .MittelwertKalkDetails.LohnGebKostenProzentSchnitt) * .MittelwertKalkDetails.GemeinkostenProzentSchnitt
                        LohnEKEP = EP * Multi - GKKorr
                    End With
                Else
                    ' The hourly average is converted to a per-work-value figure when the
                    ' collection uses work values. Example: 45 per hour at 6 minutes per work
                    ' value gives 45/60·6 = 4.5.
                    LohnEKEP = ParentPos.ParentPositionCollection.Gesamtkalkulation.MittelwertKalkDetails.LohnEKSchnitt
                    Dim PosColl As clsPositionCollection = TryCast(ParentPos.ParentPositionCollection, clsPositionCollection)
                    If PosColl Is Nothing = False AndAlso PosColl.UseArbeitswerte = True AndAlso PosColl.MinutenProArbeitswert > 0 Then LohnEKEP = LohnEKEP / 60 * PosColl.MinutenProArbeitswert
                End If
            Else
                If ParentPos.ParentPositionCollection.KalkulationOptionen.StundenlohnKalkulationArt <> clsProjekauftragKalkulationVorgaben.TypStundenLohnKalkart.GemeinkostenWieBeiLohnminuten Then
                    ' Unless overhead is handled as with wage minutes, StundenBetrag is swapped
                    ' for StundenAnzahl times the hourly cost rate from above. Example: with 48/h
                    ' and 2 hours, 96 replaces StundenBetrag.
                    LohnEKEP = LohnEKEP + (-StundenBetrag + StundenAnzahl * ((PreisProLohnMinute * 60 - AuslösungProStd) / (1 + LohngebKosten / 100 + Gemeinkosten / 100) * (1 + LohngebKosten / 100) + AuslösungProStd))
                End If
            End If
        End Get
        Set(value As Double)
            ' Solves the hourly cost-rate formula for LohngebKosten. Example: rate 60/h, allowance
            ' 0, Gemeinkosten 30, value 48 gives 100·(60−62.4)/(48−60) = 20. A value of 0 leaves
            ' LohngebKosten unchanged, and the change notification is raised either way.
            If value <> 0 Then LohngebKosten = 100 * (PreisProLohnMinute * 60 - value * (1 + Gemeinkosten / 100) + AuslösungProStd * Gemeinkosten / 100) / (value - PreisProLohnMinute * 60)
            PropertyChanged("LohnEKEP", True)
        End Set
    End Property

    ''' <summary>
    ''' Scales the hourly allowance to one work value. Example: 12 per hour at 5 minutes per work
    ''' value gives 1. It returns 0 when no project order is reachable.
    ''' </summary>
    Private Function AuslösungProAW() As Double
        If Projektauftrag Is Nothing = False Then
            Return AuslösungProStd / 60 * Projektauftrag.MinutenProArbeitswert
        Else
            Return 0
        End If
    End Function

    Public Overrides Property PreisProLohnMinute As Double
        Get
            Return MyBase.PreisProLohnMinute
        End Get
        Set(value As Double)
            MyBase.PreisProLohnMinute = value
            ' Changing the minute rate recalculates the parent unless suppressed.
            If ParentPosUpdateUnterdrücken = False Then CalcUPos2Position(True, True)
        End Set
    End Property


    Public Overrides Property AuslösungProStd As Double
        Get
            ' Once a row exists the row column is the value that is read; the setter writes both
            ' the row and the base, so the unbound value stays in step.
            If objRow Is Nothing Then Return MyBase.AuslösungProStd
            Return NZ(objRow("AuslösungProStd"), 0.0R)
        End Get
        Set(value As Double)
            If objRow Is Nothing = False Then objRow("AuslösungProStd") = value
            MyBase.AuslösungProStd = value
        End Set
    End Property


    Public Overrides Property PreisProLohnminuteElement As Integer
        Get
            Return MyBase.PreisProLohnminuteElement
        End Get
        Set(value As Integer)
            MyBase.PreisProLohnminuteElement = value
            ' Like PreisProLohnMinute, this setter triggers parent recalculation.
            If ParentPosUpdateUnterdrücken = False Then CalcUPos2Position(True, True)
        End Set
    End Property

    Public Overrides ReadOnly Property Projektauftrag As clsProjektauftrag
        Get
            ' A sub-position belongs to its parent's project order. The base value is used only
            ' when there is no parent.
            If ParentPos Is Nothing = False Then
                Return ParentPos.Projektauftrag
            Else
                Return MyBase.Projektauftrag
            End If
        End Get
    End Property

    ''' <summary>
    ''' Because this is declared Shadows, code that reaches it through a base-class reference sees
    ''' the base member, not this flag. The recalculation paths in this class test this flag.
    ''' </summary>
    Public Shadows Property ParentPosUpdateUnterdrücken As Boolean = False

    Public Overrides Sub CheckTempFelder()
        ' On first call objRow is created before the temp values are transferred, so the property
        ' setters inside WerteUebertragenVonTemp write into the row. Suppression keeps that
        ' transfer from recalculating the parent. The parent's keys are then stamped, with
        ' SonstKey only on table-2 rows, and the row is added to the parent collection's table.
        If objRow Is Nothing Then
            objRow = CreateDataRow()
            ParentPosUpdateUnterdrücken = True
            WerteUebertragenVonTemp(Me, Me)
            ParentPosUpdateUnterdrücken = False
            Dim pp As clsBaseAuftragPosition = ParentPos
            If pp Is Nothing = False Then
                objRow("AuftragNr") = pp.AuftragNr
                objRow("Status") = evrovanProjektauftrag.GetStatusFürUnterpos(pp.AuftragStatus)
                objRow("LfdZaehler") = pp.LfdZaehler
                If TypeOf (objRow) Is tblAuftrag_Pos_UnterPos_2.Auftrag_Pos_UnterPos_2Row Then
                    objRow("SonstKey") = pp.SonstKey
                End If
                objRow("LfdNummer") = intLfdNummer
            End If
            ParentPos.ParentPositionCollection.UPosDataTable.Rows.Add(objRow)
        End If
    End Sub

    Public Overrides Function CanCopyFrom(Src As Datentypen.clsBasePosition) As Boolean
        ' Any other sub-position is accepted; other types fall back to the base rules.
        If TypeOf (Src) Is clsUnterposition Then Return True
        Return MyBase.CanCopyFrom(Src)
    End Function

    Public Overrides Sub CopyFrom(P As Datentypen.clsBasePosition)
        Dim Q As clsUnterposition = TryCast(P, clsUnterposition)
        ' The caller's suppression state is saved and restored, so a copy never recalculates the
        ' parent in between. Kennung is reset after the base copy. A heating label is copied only
        ' when the source has chosen data, and reading Q.Heatinglabel loads it if needed.
        Dim sl As Boolean = Me.ParentPosUpdateUnterdrücken
        Me.ParentPosUpdateUnterdrücken = True
        MyBase.CopyFrom(P)
        Kennung = 0
        If Q Is Nothing = False Then
            PrBrutto = Q.PrBrutto
            Kurztext = Q.Kurztext
            Lagerware = Q.Lagerware
            If Q.Heatinglabel.DatenGewählt Then Heatinglabel.CopyFrom(Q.Heatinglabel)
        End If
        Me.ParentPosUpdateUnterdrücken = sl
    End Sub

    Public Overrides Function CanCopyTo(Dest As Datentypen.clsBasePosition) As Boolean
        If TypeOf (Dest) Is clsUnterposition Then Return True
        Return MyBase.CanCopyTo(Dest)
    End Function

    Public Overrides Sub CopyTo(Ziel As Datentypen.clsBasePosition)
        Dim Q As clsUnterposition = TryCast(Ziel, clsUnterposition)
        ' Mirrors CopyFrom in the other direction. This method does not suppress the destination's
        ' recalculation, so CreateUndoCopy sets the flag on the copy itself.
        MyBase.CopyTo(Ziel)
        If Q Is Nothing = False Then
            Dim DestPos As clsUnterposition = Q
            DestPos.PrBrutto = PrBrutto
            DestPos.Kurztext = Kurztext
            DestPos.Lagerware = Lagerware
            If Heatinglabel.DatenGewählt Then Q.Heatinglabel.CopyFrom(Heatinglabel)
        End If
    End Sub

    Public Overrides ReadOnly Property AktAnzeigeMengeAusmultipliziert As Double
        Get
            ' Example: parent display quantity 3 and Menge 2 give 6.
            Return ParentPos.AktAnzeigeMenge * Menge
        End Get
    End Property

    Public Overrides Sub CopyToTemp(Quell As clsBaseProjektRegiePosition)
        WerteUebertragenAlsTemp(Me, Quell)
    End Sub

    Public Shared Sub WerteUebertragenAlsTemp(Ziel As clsUnterposition, Quell As clsBaseAuftragPosition)

        ' Fills only the unbound backing fields, without going through the row. intLfdNummer is
        ' assigned twice, and the source's LfdNummer, assigned last, is the value that remains.
        clsBaseAuftragPosition.WerteUebertragenAlsTemp(Ziel, Quell)
        Dim UPQuell As clsUnterposition = TryCast(Quell, clsUnterposition)

        If UPQuell Is Nothing = False Then
            Ziel.intLfdNummer = UPQuell.UPos_LfdNummer
            Ziel.dblPrBrutto = UPQuell.PrBrutto
            Ziel.blnLagerware = UPQuell.Lagerware
            Ziel.strKurztext = UPQuell.Kurztext
            Ziel.intLfdNummer = UPQuell.LfdNummer

            If UPQuell.Heatinglabel.DatenGewählt Then Ziel.Heatinglabel.CopyToTemp(UPQuell.Heatinglabel)
        End If

    End Sub

    Public Shared Sub WerteUebertragenVonTemp(Ziel As clsUnterposition, Quell As clsUnterposition)

        ' The reverse of WerteUebertragenAlsTemp, going through the properties, so the values land
        ' in the row once one exists. Reading Quell.DELNotizen loads and caches that collection.
        ' The heating label is transferred without checking DatenGewählt.
        clsBaseAuftragPosition.WerteUebertragenVonTemp(Ziel, Quell)

        Ziel.PrBrutto = Quell.dblPrBrutto
        Ziel.Lagerware = Quell.blnLagerware
        Ziel.Kurztext = Quell.strKurztext
        Ziel.UPos_LfdNummer = Quell.intLfdNummer

        Dim NotizULD As clsAuftrag_Positionen_UPos_CUEntity
        If Quell.DELNotizen Is Nothing = False AndAlso Quell.DELNotizen.Count > 0 Then
            For Each NotizULD In Quell.DELNotizen
                Dim cuo As New clsAuftrag_Positionen_UPos_CUEntity(Ziel)
                cuo.CopyToTemp(NotizULD)
            Next
        End If
        Ziel.Heatinglabel.CopyFromTemp(Quell.Heatinglabel)

    End Sub

    Public Overrides Property AuftragStatus As Integer
        Get
            ' The setter maps the value through GetStatusFürUnterpos before storing it, so reading
            ' back can return a different number than the one assigned.
            Return Status
        End Get
        Set(ByVal value As Integer)
            MyBase.AuftragStatus = GetStatusFürUnterpos(value)
            Status = MyBase.AuftragStatus
        End Set
    End Property

    Private dblPrBrutto As Double

    ''' <summary>
    ''' Stored in the field while unbound and in the row afterwards. The setter marks the position
    ''' dirty and price-changing.
    ''' </summary>
    Public Overridable Property PrBrutto As Double
        Get
            If objRow Is Nothing Then
                Return dblPrBrutto
            End If
            Return NZ(objRow("PrBrutto"), 0.0R)
        End Get
        Set(value As Double)

            If objRow Is Nothing = True Then
                dblPrBrutto = value
            Else
                objRow("PrBrutto") = value
            End If
            PropertyChanged("PrBrutto", True, True)
        End Set
    End Property

    Private blnLagerware As Boolean

    Public Property Lagerware As Boolean
        Get
            ' Backed like PrBrutto, but the row value is returned without NZ and the setter raises
            ' no change notification.
            If objRow Is Nothing = True Then
                Return blnLagerware
            Else
                Return objRow("Lagerware")
            End If
        End Get
        Set(value As Boolean)
            If objRow Is Nothing = True Then
                blnLagerware = value
            Else
                objRow("Lagerware") = value
            End If
        End Set
    End Property

    Public Overrides Function Gleich(P As clsBaseAuftragPosition) As Boolean
        Dim Q As clsUnterposition = TryCast(P, clsUnterposition)
        If Q Is Nothing = False Then
            ' Two sub-positions are equal only when all five key parts match; any other type is
            ' never equal.
            Return (Q.AuftragNr = AuftragNr AndAlso Q.Status = Status AndAlso Q.SonstKey = SonstKey AndAlso Q.LfdZaehler = LfdZaehler AndAlso Q.UPos_LfdNummer = UPos_LfdNummer)
        End If
        Return False
    End Function


    Public Overrides Function LiegtVor(P As clsBaseAuftragPosition) As Boolean
        Dim Q As clsUnterposition = TryCast(P, clsUnterposition)
        If Q Is Nothing = False Then
            ' True when both are under the same parent keys and Q has a higher number, meaning
            ' this one comes first. Example: this 2, Q 5 gives True.
            Return (Q.AuftragNr = AuftragNr AndAlso Q.Status = Status AndAlso Q.SonstKey = SonstKey AndAlso Q.LfdZaehler = LfdZaehler AndAlso Q.UPos_LfdNummer > UPos_LfdNummer)
        End If
        Return False
    End Function

    Private intUPosLfdZaehler As Integer

    ''' <summary>
    ''' Key used by BestellwesenDetailInfos to find ordering rows.
    ''' </summary>
    Public Overridable Property UPosLfdZaehler As Integer
        Get
            If objRow Is Nothing Then
                Return intUPosLfdZaehler
            End If
            Return objRow("UPosLfdZaehler")
        End Get
        Set(value As Integer)
            If objRow Is Nothing = True Then
                intUPosLfdZaehler = value
            Else
                objRow("UPosLfdZaehler") = value
            End If
            PropertyChanged("UPosLfdZaehler")
        End Set
    End Property

    Overrides Property Menge As Double
        Get
            ' A row that exists but is still Detached (created, not yet added) is ignored. The
            ' base value is returned until the row is attached.
            If objRow Is Nothing OrElse objRow.RowState = DataRowState.Detached Then
                Return MyBase.Menge
            Else
                Return NZ(objRow("Menge"), 0.0R)
            End If
        End Get
        Set(value As Double)
            If objRow Is Nothing = False Then
                objRow("Menge") = value
            End If
            MyBase.Menge = value
        End Set
    End Property

    Public Overrides Property MengeDirekt As Double
        Get
            ' Shares the "Menge" column with Menge; the setters only differ in which base member
            ' they update.
            If objRow Is Nothing OrElse objRow.RowState = DataRowState.Detached Then
                Return MyBase.MengeDirekt
            Else
                Return NZ(objRow("Menge"), 0.0R)
            End If
        End Get
        Set(value As Double)
            If objRow Is Nothing = False Then
                objRow("Menge") = value
            End If
            MyBase.MengeDirekt = value
        End Set
    End Property

    Public Overrides ReadOnly Property MengeAusmultipliziert As Double
        Get
            ' Example: parent PaketMenge 2, parent Menge 3, own Menge 4 give 24.
            Return ParentPos.PaketMenge * ParentPos.Menge * Menge
        End Get
    End Property

    Public Overrides Sub ReadFromDataRow(Row As System.Data.DataRow)
        ' Only rebinds the row. Cached heating label, DEL notes, stock bookings and ordering rows
        ' are not reset here.
        objRow = Row
    End Sub

    Private intStatus As Integer = 0

    Public Property Status As Integer
        Get
            If objRow Is Nothing OrElse objRow.RowState = DataRowState.Detached Then
                Return intStatus
            Else
                Return Datentypen.UtilInt.NZ(objRow("Status"), 0)
            End If
        End Get
        Set(value As Integer)
            ' Assigning the current value returns early, so no notification is raised.
            If Status = value Then Exit Property
            If objRow Is Nothing = True Then
                intStatus = value
            Else
                objRow("Status") = value
            End If
            PropertyChanged("Status")
        End Set
    End Property

    Public Overrides Property SonstKey As String
        Get
            ' For statuses 10, 20, 30, 40 and 70 the key is always empty, whatever is stored.
            ' Table-1 rows have no SonstKey column, so they also yield an empty string.
            Select Case AuftragStatus
                Case 10, 20, 30, 40, 70
                    Return ""
            End Select
            If objRow Is Nothing Then
                Return strSonstKey
            End If
            Dim tst2 As tblAuftrag_Pos_UnterPos_2.Auftrag_Pos_UnterPos_2Row = TryCast(objRow, tblAuftrag_Pos_UnterPos_2.Auftrag_Pos_UnterPos_2Row)
            If tst2 Is Nothing = False Then
                Return objRow("SonstKey")
            Else
                Return ""
            End If
        End Get
        Set(value As String)
            If objRow Is Nothing = True Then
                strSonstKey = value
                PropertyChanged("SonstKey")
            Else
                Dim OBJR As tblAuftrag_Pos_UnterPos_2.Auftrag_Pos_UnterPos_2Row = TryCast(objRow, tblAuftrag_Pos_UnterPos_2.Auftrag_Pos_UnterPos_2Row)
                ' On a table-1 row the value is dropped without notice; on a table-2 row it is
                ' written only when it differs.
                If OBJR Is Nothing = False AndAlso Not CBool(objRow("SonstKey").ToString = value) Then
                    objRow("SonstKey") = value
                    PropertyChanged("SonstKey")
                End If
            End If
        End Set
    End Property


    Public Overrides Property OZFormatiert As String
        Get
            'Nachfolgendes ist für die unpaketierten Artikel
            Return ParentPos.OZFormatiert & "." & UPos_LfdNummer
        End Get
        Set(value As String)
            MyBase.OZFormatiert = value
        End Set
    End Property

    ''' <summary>
    ''' Unbound backing for UPos_LfdNummer, also read directly by CheckTempFelder and
    ''' WerteUebertragenVonTemp.
    ''' </summary>
    Public intLfdNummer As Integer

    ''' <summary>
    ''' Maps to the "LfdNummer" column. Both notifications are raised because the formatted text
    ''' depends on the number.
    ''' </summary>
    Public Property UPos_LfdNummer As Integer
        Get
            If objRow Is Nothing Then
                Return intLfdNummer
            End If
            Return objRow("LfdNummer")
        End Get
        Set(value As Integer)
            If objRow Is Nothing = True Then
                intLfdNummer = value
            Else
                objRow("LfdNummer") = value
            End If
            PropertyChanged("UPos_LfdNummer")
            PropertyChanged("UPos_LfdNummerFormatiert")
        End Set
    End Property

    Private strKurztext As String

    Public Property Kurztext As String
        Get
            If objRow Is Nothing Then
                Return strKurztext
            End If

            ' ToString turns a DBNull column into an empty string.
            Return objRow("Kurz").ToString
        End Get
        Set(value As String)
            If objRow Is Nothing = True Then
                strKurztext = value
            Else
                objRow("Kurz") = value
            End If
            PropertyChanged("Kurztext")

        End Set
    End Property

    Public Overrides Property DruckEP As Double
        Get
            ' The sum of wage, material and external unit prices passed through SetNachkomma with
            ' 3. The setter discards the value and only raises the notifications.
            Return Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(LohnEP + MaterialEP + FremdEP, 3)
        End Get
        Set(value As Double)
            PropertyChanged("DruckEP")
            PropertyChanged("DruckGP")
        End Set
    End Property

    Public Overrides Property ProzentZuAbschlag() As Double
        Get
            ' Stored on the parent, so every sub-position of the same parent reads and changes the
            ' same percentage.
            Return ParentPos.ProzentZuAbschlag
        End Get
        Set(ByVal value As Double)
            ParentPos.ProzentZuAbschlag = value
            PropertyChanged("ProzentZuAbschlag", True, True)
        End Set
    End Property

    Public Overrides Property ZuschlagAufLohnMatBeides As Short
        Get
            ' When a percentage is set but the parent's mode is 0, 3 is reported instead. Example:
            ' 5 % with mode 0 gives 3.
            If ProzentZuAbschlag <> 0 AndAlso ParentPos.ZuschlagAufLohnMatBeides = 0 Then
                Return 3
            End If
            Return ParentPos.ZuschlagAufLohnMatBeides
        End Get
        Set(value As Short)
            ParentPos.ZuschlagAufLohnMatBeides = value
            PropertyChanged("ZuschlagAufLohnMatBeides", True, True)
        End Set
    End Property

    Public Overrides ReadOnly Property UnterPosMoeglich() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides Sub Delete()
        ' Deletes straight in the database through the collection's adapter, keyed by the mapped
        ' status. Mapped statuses 20 and 40 use the table-1 key; 50, 60 and 80 also include
        ' SonstKey. Any other status deletes nothing, and the DataTable row is left alone.
        Select Case GetStatusFürUnterpos(AuftragStatus)
            Case 20, 40
                With CType(ParentPositionCollection.Adapter, tblAuftrag_Pos_UnterPos_1TableAdapters.Auftrag_Pos_UnterPos_1TableAdapter)
                    .Delete(AuftragNr, GetStatusFürUnterpos(AuftragStatus), LfdZaehler, LfdNummer)
                End With
            Case 50, 60, 80
                With CType(ParentPositionCollection.Adapter, tblAuftrag_Pos_UnterPos_2TableAdapters.Auftrag_Pos_UnterPos_2TableAdapter)
                    .Delete(AuftragNr, GetStatusFürUnterpos(AuftragStatus), LfdZaehler, SonstKey, LfdNummer)
                End With
        End Select

    End Sub

    Public Overrides ReadOnly Property IsUnterPos() As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overridable Property UPos_LfdNummerFormatiert As String
        Get
            ' Example: 7 gives "007". The setter parses with Val, so "12a" gives 12 and "abc"
            ' gives 0; a CInt overflow is caught and also gives 0.
            Return Format(UPos_LfdNummer, "000")
        End Get
        Set(ByVal Value As String)
            Try
                UPos_LfdNummer = CInt(Val(Value))
            Catch ex As Exception
                UPos_LfdNummer = 0
            End Try
        End Set
    End Property

    Public Overloads Overrides Property Kurz(ByVal Nr As Byte) As String
        Get
            ' Kurztext is flattened with width 40 and vbNewLine, CutBeforeChar runs Nr times, and
            ' the last result is returned. Nr 0 returns "".
            Dim c As String = UtilStrings.FlattenString(Me.Kurztext, 40, vbNewLine)
            Dim org As String = ""
            For i As Integer = 1 To Nr
                org = UtilStrings.CutBeforeChar(c, vbNewLine)
            Next
            Return org
        End Get
        Set(value As String)
            ' Line Nr (1-based) of the flattened text is replaced. Empty lines are dropped when
            ' rejoining, so setting a line to "" removes it and later lines move up. A number past
            ' the end appends value as a new line unless value is empty. Left trims the
            ' two-character trailing vbNewLine.
            Dim c As String = UtilStrings.FlattenString(Kurztext, 40, vbNewLine)
            Dim d() As String = Split(c, vbNewLine, -1, CompareMethod.Text)
            If Nr > UBound(d) + 1 Then
                If value <> "" Then Kurztext = Kurztext & vbNewLine & value
            Else
                d(Nr - 1) = value
                c = ""
                For Each e As String In d
                    If e <> "" Then c = c & e & vbNewLine
                Next
                If c <> "" Then
                    Kurztext = Left(c, c.Length - 2)
                Else
                    Kurztext = ""
                End If
            End If
        End Set
    End Property

    Public Function CreateDataRow() As DataRow
        ' The order status decides the table: table 2 (with SonstKey) for delivery notes, partial
        ' invoices and credits; table 1 for the listed other statuses. Any other status returns
        ' Nothing. The row is also assigned to objRow and left in edit mode by BeginEdit.
        Select Case ParentPositionCollection.AuftragStatus
            Case evrovanProjektauftrag.TypAuftragStatus.MinStatus, evrovanProjektauftrag.TypAuftragStatus.StatusAngebot, evrovanProjektauftrag.TypAuftragStatus.StatusMaterialBedarf, evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung, evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung
                Dim Tab As tblAuftrag_Pos_UnterPos_1.Auftrag_Pos_UnterPos_1DataTable = TryCast(ParentPos.ParentPositionCollection.UPosDataTable, tblAuftrag_Pos_UnterPos_1.Auftrag_Pos_UnterPos_1DataTable)
                objRow = Tab.NewAuftrag_Pos_UnterPos_1Row
                With TryCast(objRow, tblAuftrag_Pos_UnterPos_1.Auftrag_Pos_UnterPos_1Row)
                    .AuftragNr = ParentPos.AuftragNr
                    .LfdZaehler = ParentPos.LfdZaehler
                End With
                objRow.BeginEdit()
                Return objRow
            Case evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein, evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung, evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift
                Dim Tab As tblAuftrag_Pos_UnterPos_2.Auftrag_Pos_UnterPos_2DataTable = TryCast(ParentPos.ParentPositionCollection.UPosDataTable, tblAuftrag_Pos_UnterPos_2.Auftrag_Pos_UnterPos_2DataTable)
                objRow = Tab.NewAuftrag_Pos_UnterPos_2Row
                With TryCast(objRow, tblAuftrag_Pos_UnterPos_2.Auftrag_Pos_UnterPos_2Row)
                    .AuftragNr = ParentPos.AuftragNr
                    .LfdZaehler = ParentPos.LfdZaehler
                    .SonstKey = ParentPos.SonstKey
                End With
                objRow.BeginEdit()
                Return objRow

        End Select
        Return Nothing
    End Function

    Private objUndoCopy As clsUnterposition


    Public Overrides Sub CreateUndoCopy() Implements Kostenueberwachung.Datenzugriff.IReadFromArtikelSuche.CreateUndoCopy
        ' The copy gets suppression before CopyTo, so filling it does not recalculate the shared
        ' parent.
        objUndoCopy = ParentPositionCollection.CreatePosition(False)
        objUndoCopy.ParentPosUpdateUnterdrücken = True
        CopyTo(objUndoCopy)
    End Sub

    Public Overrides Sub DeleteUndoCopy() Implements Kostenueberwachung.Datenzugriff.IReadFromArtikelSuche.DeleteUndoCopy
        objUndoCopy = Nothing
    End Sub

    Public Overrides Sub RestoreUndoCopy() Implements Kostenueberwachung.Datenzugriff.IReadFromArtikelSuche.RestoreUndoCopy
        ' Restores only if a copy exists; CopyFrom itself suppresses parent recalculation.
        If objUndoCopy Is Nothing = False Then
            CopyFrom(objUndoCopy)
        End If

    End Sub

    Public Overrides Sub ReadFromArtikelSuche(objSource As Global.Quatero.Artikel.Suchen.Suche) Implements Kostenueberwachung.Datenzugriff.IReadFromArtikelSuche.ReadFromArtikelSuche

        ' Menge is kept across the import, so an article pick replaces text and prices but not the
        ' quantity.
        Dim ME_alt As Double = Menge
        Call ReadFromArtikelSuche(objSource, True, True, True)

        Menge = ME_alt

    End Sub

    Public Overrides Sub ReadFromArtikelSuche(objSource As Global.Quatero.Artikel.Suchen.Suche, KurztextÜbernehmen As Boolean, LohnminutenÜbernehmen As Boolean, MaterialÜbernehmen As Boolean)
        ' All ReadFromArtikelSuche and ReadFromArtikel overloads end in the four-argument
        ' ReadFromArtikel. The extra collections passed to them are not used.
        ReadFromArtikel(objSource.ArtikelSatz, KurztextÜbernehmen, LohnminutenÜbernehmen, MaterialÜbernehmen)
    End Sub

    Public Overrides Sub ReadFromArtikel(ByVal objSource As ArtikelSuchSatz, Unterpositionen As Collection, Rohstoffe As Collection, KurzTextÜbernehmen As Boolean, LohnminutenÜbernehmen As Boolean, MaterialÜbernehmen As Boolean)
        ReadFromArtikel(objSource, KurzTextÜbernehmen, LohnminutenÜbernehmen, MaterialÜbernehmen)
    End Sub

    Public Overloads Overrides Sub ReadFromArtikel(ByVal objSource As ArtikelSuchSatz, Unterartikel As Collection, Dateilinks As Collection, Rohstoffe As Collection, KurzTextÜbernehmen As Boolean, LohnminutenÜbernehmen As Boolean, MaterialÜbernehmen As Boolean)
        ReadFromArtikel(objSource, Nothing, Rohstoffe, KurzTextÜbernehmen, LohnminutenÜbernehmen, MaterialÜbernehmen)
    End Sub

    Public Overloads Sub ReadFromArtikel(ByVal objSource As ArtikelSuchSatz, KurzTextÜbernehmen As Boolean, LohnminutenÜbernehmen As Boolean, MaterialÜbernehmen As Boolean)
        Dim Unterartikel As Collection = Nothing
        ' The import runs with suppression so its many setters do not recalculate the parent each
        ' time. Afterwards, a Zeilentyp not listed in clsUnterposZeilentypCollection is reset to
        ' None.
        ParentPosUpdateUnterdrücken = True
        evrovanProjektauftrag.ReadFromArtikel(objSource, Unterartikel, Me, KurzTextÜbernehmen, LohnminutenÜbernehmen, MaterialÜbernehmen)
        ParentPosUpdateUnterdrücken = False
        Dim upz As New clsUnterposZeilentypCollection
        Dim OkZeilentyp As Boolean = False
        MyBase.NeuKalkulieren = True
        For Each a In upz
            If a.Zeilentyp = Zeilentyp Then
                OkZeilentyp = True
                Exit For
            End If
        Next
        If OkZeilentyp = False Then
            Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.None
        End If
    End Sub

    Public Overrides Sub SaveChanges()
        ' Saves only when the parent's collection is a clsPositionCollection and a row exists. The
        ' row is written first, then the heating label.
        Dim alH As clsPositionCollection = TryCast(ParentPos.ParentPositionCollection, clsPositionCollection)
        If alH Is Nothing = False AndAlso objRow Is Nothing = False Then
            alH.AdapterUPos.Update(objRow)
            SaveChangesHeatingLabel()
        End If
    End Sub

    Public Sub New(ParentPos As clsAuftragPosition, ARow As DataRow)
        MyBase.New(ARow)
        Me.ParentPos = ParentPos
    End Sub

    Public Sub New(ParentPos As clsAuftragPosition, CreateNewDataRow As Boolean)
        ' ParentPos is set before the row is built because the table choice and keys come from it.
        ' Without a parent nothing else happens.
        Me.ParentPos = ParentPos

        If Me.ParentPos Is Nothing = True Then Exit Sub

        If CreateNewDataRow = True Then
            Select Case ParentPos.AuftragStatus
                Case evrovanProjektauftrag.TypAuftragStatus.MinStatus, evrovanProjektauftrag.TypAuftragStatus.StatusAngebot, evrovanProjektauftrag.TypAuftragStatus.StatusMaterialBedarf, evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung, evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung
                    Dim pc As clsPositionCollection = TryCast(Me.ParentPos.ParentPositionCollection, clsPositionCollection)
                    Dim Tab As tblAuftrag_Pos_UnterPos_1.Auftrag_Pos_UnterPos_1DataTable = TryCast(pc.UPosDataTable, tblAuftrag_Pos_UnterPos_1.Auftrag_Pos_UnterPos_1DataTable)
                    objRow = Tab.NewAuftrag_Pos_UnterPos_1Row
                    objRow("AuftragNr") = Me.ParentPos.AuftragNr
                    Me.AuftragStatus = Me.ParentPos.AuftragStatus
                    objRow("LfdZaehler") = Me.ParentPos.LfdZaehler
                    objRow("Status") = evrovanProjektauftrag.GetStatusFürUnterpos(ParentPos.AuftragStatus)

                    ' The next number is the siblings' highest LfdNummer + 1, or 1 when there are
                    ' none. Example: 1, 2 and 5 give 6.
                    If ParentPos.Unterpositionen.Count > 0 Then
                        Dim Max As Integer = 0
                        For Each c As clsUnterposition In ParentPos.Unterpositionen.Items
                            If c.LfdNummer > Max Then Max = c.LfdNummer
                        Next
                        objRow("LfdNummer") = Max + 1
                    Else
                        objRow("LfdNummer") = 1
                    End If
                    objRow("MWSTID") = 1
                    ' The row joins the shared table immediately. This constructor does not add
                    ' the object to ParentPos.Unterpositionen.
                    ParentPos.ParentPositionCollection.UPosDataTable.Rows.Add(objRow)
                Case evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein, evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung, evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift
                    Dim pc As clsPositionCollection = TryCast(Me.ParentPos.ParentPositionCollection, clsPositionCollection)
                    Dim Tab As tblAuftrag_Pos_UnterPos_2.Auftrag_Pos_UnterPos_2DataTable = TryCast(ParentPos.ParentPositionCollection.UPosDataTable, tblAuftrag_Pos_UnterPos_2.Auftrag_Pos_UnterPos_2DataTable)
                    objRow = Tab.NewAuftrag_Pos_UnterPos_2Row

                    With CType(objRow, tblAuftrag_Pos_UnterPos_2.Auftrag_Pos_UnterPos_2Row)
                        .AuftragNr = ParentPos.AuftragNr
                        ' The raw parent status written here is overwritten two lines later,
                        ' because the AuftragStatus setter writes the mapped status into the now
                        ' bound row.
                        .Status = Me.ParentPos.AuftragStatus
                        .SonstKey = ParentPos.SonstKey
                        .LfdZaehler = Me.ParentPos.LfdZaehler

                    End With
                    Me.AuftragStatus = ParentPos.AuftragStatus
                    ' The loop raises the number past every sibling whatever their order. Example:
                    ' 1, 3, 2 gives 2, then 4, then stays 4.
                    objRow("LfdNummer") = 1
                    With ParentPos.Unterpositionen

                        For Each u As clsUnterposition In .Items
                            If objRow("LfdNummer") <= u.LfdNummer Then
                                objRow("LfdNummer") = u.LfdNummer + 1
                            End If
                        Next
                    End With
                    objRow("MWSTID") = 1
                    ParentPos.ParentPositionCollection.UPosDataTable.Rows.Add(objRow)
            End Select

        End If
    End Sub

    Public Overrides Property ZuschlagGruppe As String
        Get
            Return MyBase.ZuschlagGruppe
        End Get
        Set(value As String)
            MyBase.ZuschlagGruppe = value
        End Set
    End Property


    Public Sub New(ParentPos As clsAuftragPosition)
        ' Registers itself in the parent's list without creating a row; CheckTempFelder creates
        ' one later.
        Me.ParentPos = ParentPos
        ParentPos.Unterpositionen.Add(Me)
    End Sub

    Public Overrides Sub PropertyChanged(Name As String, SetDirty As Boolean, ÄndertPreis As Boolean)

        MyBase.PropertyChanged(Name, SetDirty, ÄndertPreis)

    End Sub

    Public Sub CalcUPos2Position(EPVonUPosÜbernehmen As Boolean, LohnMinVonUPosÜbernehmen As Boolean)
        ' Stops when suppressed; otherwise the collection recalculates the parent, but only if it
        ' is a clsUnterpositionCollection.
        If ParentPosUpdateUnterdrücken = True Then Exit Sub
        Dim pc As clsUnterpositionCollection = TryCast(ParentPositionCollection, clsUnterpositionCollection)
        If pc Is Nothing = False Then pc.CalcUPos2Position(EPVonUPosÜbernehmen, LohnMinVonUPosÜbernehmen)
    End Sub

    Public Overrides Function PositionKalkulieren() As ProjektRegieauftrag.Basis.clsKalkulationDetails
        ' A sub-position yields no calculation details of its own, so callers receive Nothing here
        ' and from PaketKalkulieren.
        Return Nothing
    End Function

    Public Overrides Function PaketKalkulieren(MittelwerteBerechnen As Boolean, DruckwerteKalkulieren As Boolean) As ProjektRegieauftrag.Basis.clsKalkulationDetails
        Return Nothing
    End Function

    Public Overrides Function UnterstütztUnterpositionen() As Boolean
        Return False
    End Function
End Class
