' Models an order position for data binding. It builds the property list for tooltip XML and
' lazily collects matching measurement entries from the order's measurement sheets. It derives
' editing locks from row type, order status, the parent collection's edit permission and
' supplement links, keeps an optional calculation cache, and scales labour values across a group.
' The cached lists objAufmassMengen and objNachtragPositionenLinks are only rebuilt after
' InitAufmassMengen or ReloadNachtragPositionenLinks clears them. Option Compare Text makes every
' string comparison here case-insensitive, including the "ReadOnly" suffix test and the NACHTRKZ
' checks.
Option Compare Text

Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports AuftragPositionsarten = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten

Partial Public MustInherit Class clsBaseAuftragPosition
    Inherits Global.Quatero.ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition

#Region "Für Tooltip-Ausgabe"
    ''' <summary>
    ''' The Art argument is not read, so every call returns the same newly built list of connectors
    ''' in the order they are added. Each connector pairs a property of this position with a default
    ''' of matching type (0.0 for numbers, "" for text), and some also carry a second name string.
    ''' </summary>
    Public Overrides Function XMLExportDefinition(Optional Art As Integer = 0) As System.Collections.ObjectModel.Collection(Of clsXMLObjectPropertyConnector)

        Dim Def As New System.Collections.ObjectModel.Collection(Of clsXMLObjectPropertyConnector)

        Def.Add(New clsXMLObjectPropertyConnector(Me, "ZeilentypAufmassApp", "Zeilentyp", 0, "", True))
        Def.Add(New clsXMLObjectPropertyConnector(Me, "Menge", 0.0))
        Def.Add(New clsXMLObjectPropertyConnector(Me, "HKZ", ""))
        Def.Add(New clsXMLObjectPropertyConnector(Me, "BestellNummer", "Bestellnummer", ""))
        Def.Add(New clsXMLObjectPropertyConnector(Me, "ArtikelNummer", "Artikelnummer", ""))
        Def.Add(New clsXMLObjectPropertyConnector(Me, "MATCHCODE", "Matchcode", ""))
        Def.Add(New clsXMLObjectPropertyConnector(Me, "EP", 0.0))
        Def.Add(New clsXMLObjectPropertyConnector(Me, "Multi", 0.0))
        Def.Add(New clsXMLObjectPropertyConnector(Me, "MWSTID", 0))
        Def.Add(New clsXMLObjectPropertyConnector(Me, "ZuschlagGruppe", "Zuschlaggruppe", ""))
        Def.Add(New clsXMLObjectPropertyConnector(Me, "LohnMinutenEigen", "LohnminutenEigen", 0.0))
        Def.Add(New clsXMLObjectPropertyConnector(Me, "LohnMinutenFremd", "LohnminutenFremd", 0.0))
        Def.Add(New clsXMLObjectPropertyConnector(Me, "MinutenWahl", "Minutenwahl", ""))
        Def.Add(New clsXMLObjectPropertyConnector(Me, "PreisProLohnMinute", "PreisLohnminute", 0.0))
        Def.Add(New clsXMLObjectPropertyConnector(Me, "Gemeinkosten", "GemeinkostenProzent", 0.0))
        Def.Add(New clsXMLObjectPropertyConnector(Me, "LohngebKosten", "LohngebkostenProzent", 0.0))


        Def.Add(New clsXMLObjectPropertyConnector(Me, "LangtextANSI", "Langtext", ""))
        Def.Add(New clsXMLObjectPropertyConnector(Me, "Einheit", ""))
        Def.Add(New clsXMLObjectPropertyConnector(Me, "AuslösungProStd", "AuslösungProStunde", 0.0))
        Def.Add(New clsXMLObjectPropertyConnector(Me, "Para35Anteil", 0.0))

        Return Def
    End Function

    Protected Sub WriteToXMLNode(Ziel As Xml.XmlNode)


    End Sub

#End Region

    ''' <summary>
    ''' Built once per cache lifetime: for each measurement sheet, only the first measurement
    ''' position whose LfdZaehler equals this one is taken, so the list holds at most one entry per
    ''' sheet. Three sheets of which two contain a match give two entries.
    ''' </summary>
    Public ReadOnly Property AufmassMengen As System.ComponentModel.ICollectionView
        Get
            If objAufmassMengen Is Nothing Then
                Dim Liste As New Collection
                For Each Blatt As clsAufmassBlatt In Projektauftrag.AufmassBlaetter.Items
                    For Each AufmassPos As clsAufmassPosition In Blatt.AufmassMengen.Items
                        If AufmassPos.LfdZaehler = LfdZaehler Then
                            Liste.Add(AufmassPos)
                            ' Exit For leaves only the inner loop, so the search goes on with the
                            ' next sheet.
                            Exit For
                        End If
                    Next
                Next
                ' The default collection view lets bound lists show the result without copying it
                ' again.
                objAufmassMengen = System.Windows.Data.CollectionViewSource.GetDefaultView(Liste)
            End If
            Return objAufmassMengen
        End Get
    End Property

    ''' <summary>
    ''' Clearing the cache alone would not refresh bindings; the notification makes them read
    ''' AufmassMengen again, which rebuilds the list from the current sheets.
    ''' </summary>
    Public Sub InitAufmassMengen()
        objAufmassMengen = Nothing
        PropertyChanged("AufmassMengen")
    End Sub

    ''' <summary>
    ''' Typed view of the base parent; the CType throws InvalidCastException if the base parent is
    ''' some other position type.
    ''' </summary>
    Public Shadows Property ParentPos As clsBaseAuftragPosition
        Get
            Return CType(MyBase.ParentPos, clsBaseAuftragPosition)
        End Get
        Set(value As clsBaseAuftragPosition)
            MyBase.ParentPos = value
        End Set
    End Property

    ''' <summary>
    ''' The parent collection is told after every assignment, even an unchanged one, so selection
    ''' counts stay current; ParentPositionCollection must be set by then.
    ''' </summary>
    Public Overrides Property Selected As Boolean
        Get
            Return MyBase.Selected
        End Get
        Set(value As Boolean)
            MyBase.Selected = value
            ParentPositionCollection.RaiseEvent_AnzahlSelectedChanged()
        End Set
    End Property

    ''' <summary>
    ''' Only rows of type Z_Pos allow a heating label.
    ''' </summary>
    Public Overridable ReadOnly Property HeatinglabelMoeglich As Boolean
        Get
            If Zeilentyp = AuftragPositionsarten.Z_Pos Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' The base answer is False and the setter below does nothing; derived classes may override
    ''' both.
    ''' </summary>
    Public Overridable ReadOnly Property AnAufmassAppUebertragen As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overridable Sub SetAnAufmassAppUebertragen(EmpfängerID As Integer, V As Boolean)
    End Sub

    ''' <summary>
    ''' Raises a change notification for every public property whose name ends in "ReadOnly",
    ''' case-insensitively, which also covers PositionNotReadOnly, LohnwerteNotReadOnly and
    ''' OZIsReadOnly. A new lock property named this way is picked up with no further change here.
    ''' </summary>
    Public Sub UpdateReadOnlyProperties()
        Dim Typ As System.Type = Me.GetType()
        For Each Prop As System.Reflection.PropertyInfo In Typ.GetProperties()
            If Right(Prop.Name, 8) = "ReadOnly" Then PropertyChanged(Prop.Name)
        Next
    End Sub

    ''' <summary>
    ''' Beyond a read-only position, groups are locked, as is a position with no parent collection
    ''' or whose collection disallows editing. The text is also locked in GAEB bidder mode on offer
    ''' status when GAEB_FrMenge is False and NACHTRKZ is empty.
    ''' </summary>
    Public ReadOnly Property KurztextReadOnly As Boolean
        Get
            If PositionReadOnly Then
                Return True
            Else
                Return Zeilentyp = AuftragPositionsarten.Gruppe OrElse Not (ParentPositionCollection IsNot Nothing AndAlso ParentPositionCollection.AllowEdit) OrElse (Projektauftrag.IstGaeb AndAlso Projektauftrag.GAEB_Modus_Bieter AndAlso AuftragStatusFürUnterpos = evrovanProjektauftrag.TypAuftragStatus.StatusAngebot AndAlso Not GAEB_FrMenge AndAlso NACHTRKZ = "")
            End If
        End Get
    End Property

    ''' <summary>
    ''' When the position itself is editable this follows MEReadOnly.
    ''' </summary>
    Public ReadOnly Property Kurztext1ReadOnly As Boolean
        Get
            If PositionReadOnly Then
                Return True
            Else
                Return MEReadOnly
            End If
        End Get
    End Property

    Public ReadOnly Property PositionNotReadOnly As Boolean
        Get
            Return Not PositionReadOnly
        End Get
    End Property

    ''' <summary>
    ''' Locked when there is no parent collection, the row is a group, or the collection forbids
    ''' editing. Otherwise only status 20 or 10 can lock it, and only through
    ''' IsAngebotVorgaengerPos, because both NACHTRKZ branches return False. For example, status 10
    ''' with a supplement link gives True, while status 30 gives False.
    ''' </summary>
    Public ReadOnly Property PositionReadOnly As Boolean
        Get
            If ParentPositionCollection IsNot Nothing AndAlso Zeilentyp <> AuftragPositionsarten.Gruppe AndAlso ParentPositionCollection.BearbeitenErlaubt() Then
                If AuftragStatus = 20 OrElse AuftragStatus = 10 Then
                    If IsAngebotVorgaengerPos Then
                        Return True
                    ElseIf NACHTRKZ.Trim() = "" Then
                        Return False
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            Else
                Return True
            End If
        End Get
    End Property

    ''' <summary>
    ''' Same gate as PositionReadOnly but without the Nothing check, so ParentPositionCollection and
    ''' NACHTRKZ must be set. With status 20 or 10, no predecessor link and empty NACHTRKZ, quantity
    ''' is locked in GAEB bidder editing mode unless GAEB_FrMenge is set or the row is a surcharge.
    ''' </summary>
    Public ReadOnly Property MengeReadOnly As Boolean
        Get
            If Zeilentyp <> AuftragPositionsarten.Gruppe AndAlso ParentPositionCollection.BearbeitenErlaubt() Then
                If AuftragStatus = 20 OrElse AuftragStatus = 10 Then
                    If IsAngebotVorgaengerPos Then
                        Return True
                    ElseIf NACHTRKZ.Trim() = "" Then
                        Return Projektauftrag.GAEB_Modus_Bieter_Bearbeitung AndAlso Not GAEB_FrMenge AndAlso Not (Zeilentyp = AuftragPositionsarten.Z_Zuschlag)
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            Else
                Return True
            End If
        End Get
    End Property

    ''' <summary>
    ''' Gated by the order's status rule for the collection's status and SonstKey rather than
    ''' BearbeitenErlaubt. In GAEB bidder editing mode only supplement positions may change their
    ''' OZ; otherwise only positions that supplements refer to are locked.
    ''' </summary>
    Public ReadOnly Property OZIsReadOnly As Boolean
        Get
            If Zeilentyp <> AuftragPositionsarten.Gruppe AndAlso Projektauftrag.BearbeitungInStatusErlaubt(ParentPositionCollection.AuftragStatus, ParentPositionCollection.SonstKey) Then
                If Projektauftrag.GAEB_Modus_Bieter_Bearbeitung Then
                    If IsAngebotNachtragsPos Then
                        Return False
                    Else
                        Return True
                    End If
                ElseIf IsAngebotVorgaengerPos Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return True
            End If
        End Get
    End Property

    ''' <summary>
    ''' By De Morgan this is True when the position is read-only, is a group, or is referenced by a
    ''' supplement.
    ''' </summary>
    Public ReadOnly Property BestellNummerIsReadOnly As Boolean
        Get
            If Not (Not PositionReadOnly AndAlso Zeilentyp <> AuftragPositionsarten.Gruppe) OrElse IsAngebotVorgaengerPos Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' Editable only if the collection allows editing, the position was not sent to the measurement
    ''' app, and the row is not a text block, group or surcharge; subtotal rows are always locked.
    ''' </summary>
    Public ReadOnly Property EPReadOnly As Boolean
        Get
            Return Not (ParentPositionCollection.BearbeitenErlaubt() AndAlso Not AnAufmassAppUebertragen AndAlso Zeilentyp <> AuftragPositionsarten.Z_Textbaustein AndAlso Zeilentyp <> AuftragPositionsarten.Gruppe AndAlso Zeilentyp <> AuftragPositionsarten.Z_Zuschlag) OrElse Zeilentyp = AuftragPositionsarten.Z_ZwischenSumme
        End Get
    End Property

    Public ReadOnly Property MultiReadOnly As Boolean
        Get
            ' Unlike EPReadOnly, groups are not excluded, while row type 130 and hourly wage rows
            ' are, and hierarchy levels are always locked.
            Return Not (ParentPositionCollection.BearbeitenErlaubt() AndAlso Not AnAufmassAppUebertragen AndAlso Zeilentyp <> AuftragPositionsarten.Z_Textbaustein AndAlso Zeilentyp <> 130 AndAlso Zeilentyp <> AuftragPositionsarten.Z_Zuschlag AndAlso Zeilentyp <> AuftragPositionsarten.Z_StundenLohn) OrElse IsHierarchiestufe
        End Get
    End Property

    ''' <summary>
    ''' Same as MultiReadOnly except that hourly wage rows stay editable.
    ''' </summary>
    Public ReadOnly Property ProzentZuAbschlagReadOnly As Boolean
        Get
            Return Not (ParentPositionCollection.BearbeitenErlaubt() AndAlso Not AnAufmassAppUebertragen AndAlso Zeilentyp <> AuftragPositionsarten.Z_Textbaustein AndAlso Zeilentyp <> 130 AndAlso Zeilentyp <> AuftragPositionsarten.Z_Zuschlag) OrElse IsHierarchiestufe
        End Get
    End Property

    ''' <summary>
    ''' Only text blocks and surcharges are excluded, with hierarchy levels always locked.
    ''' </summary>
    Public ReadOnly Property VerkaufReadOnly As Boolean
        Get
            Return Not (ParentPositionCollection.BearbeitenErlaubt() AndAlso Not AnAufmassAppUebertragen AndAlso Zeilentyp <> AuftragPositionsarten.Z_Textbaustein AndAlso Zeilentyp <> AuftragPositionsarten.Z_Zuschlag) OrElse IsHierarchiestufe
        End Get
    End Property

    Public ReadOnly Property LohnwerteReadOnly As Boolean
        Get
            ' Excludes the same row types as ProzentZuAbschlagReadOnly.
            Return Not (ParentPositionCollection.BearbeitenErlaubt() AndAlso Not AnAufmassAppUebertragen AndAlso Zeilentyp <> AuftragPositionsarten.Z_Textbaustein AndAlso Zeilentyp <> 130 AndAlso Zeilentyp <> AuftragPositionsarten.Z_Textbaustein AndAlso Zeilentyp <> AuftragPositionsarten.Z_Zuschlag) OrElse IsHierarchiestufe
        End Get
    End Property

    Public ReadOnly Property LohnwerteNotReadOnly As Boolean
        Get
            Return Not LohnwerteReadOnly
        End Get
    End Property

    ''' <summary>
    ''' The cached link list is otherwise kept for the life of the object, so call this after the
    ''' order's link table changes.
    ''' </summary>
    Public Sub ReloadNachtragPositionenLinks()
        objNachtragPositionenLinks = Nothing
    End Sub

    ''' <summary>
    ''' A link of the order's supplement table belongs to the position with its LfdZaehler.
    ''' </summary>
    Private Function IstNachtragLinkDieserPosition(Link As tblAuftrag_Positionen_Angebot_NT.Auftrag_Positionen_Angebot_NTRow) As Boolean
        ' AndAlso checks RowState first because reading a column of a deleted DataRow throws.
        Return Link.RowState <> DataRowState.Deleted AndAlso Link.LfdZaehler = LfdZaehler
    End Function

    ''' <summary>
    ''' Outside StatusAngebot and MinStatus this returns Nothing, so callers must test for it.
    ''' Inside them, the order's link table is filtered once and the list is cached.
    ''' </summary>
    Public ReadOnly Property NachtragPositionenLinks As List(Of tblAuftrag_Positionen_Angebot_NT.Auftrag_Positionen_Angebot_NTRow)
        Get
            If ParentPositionCollection.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAngebot OrElse ParentPositionCollection.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.MinStatus Then
                If objNachtragPositionenLinks Is Nothing Then
                    objNachtragPositionenLinks = (From Link As tblAuftrag_Positionen_Angebot_NT.Auftrag_Positionen_Angebot_NTRow In CType(Projektauftrag.NachtragPositionenLinks, DataTable).AsEnumerable()
                                                  Where IstNachtragLinkDieserPosition(Link)
                                                  Select Link).ToList()
                End If
                Return objNachtragPositionenLinks
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' In those two statuses a non-empty NACHTRKZ marks a supplement position.
    ''' </summary>
    Public Overridable ReadOnly Property IsAngebotNachtragsPos As Boolean
        Get
            If ParentPositionCollection.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAngebot OrElse ParentPositionCollection.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.MinStatus Then
                Return NACHTRKZ <> ""
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' Finds the offer with the same NACHTRKZ, loads the offer-status positions of the offer it
    ''' supplements (NachtragZuNACHTRKZ), and returns the one whose LfdZaehler is
    ''' NachtragZuLfdZaehler of the first link; any further links are ignored. Returns Nothing when
    ''' it is not a supplement position, has no links, or no offer matches.
    ''' </summary>
    Public ReadOnly Property AngebotVorgaengerPos As clsAuftragPosition
        Get
            If IsAngebotNachtragsPos AndAlso NachtragPositionenLinks IsNot Nothing AndAlso NachtragPositionenLinks.Count > 0 Then
                Dim Angebot As clsAngebotModel = (From s As clsAngebotModel In CType(Projektauftrag.ListeAngebote, ICollection)
                                                  Where s.NACHTRKZ = NACHTRKZ
                                                  Select s).FirstOrDefault()
                If Angebot IsNot Nothing Then
                    Dim Positionen As clsPositionCollection = Projektauftrag.PositionenZuStatus(evrovanProjektauftrag.TypAuftragStatus.StatusAngebot, Angebot.NachtragZuNACHTRKZ, True)
                    Return CType(Positionen.Item_LfdZaehler(CInt(NachtragPositionenLinks(0)("NachtragZuLfdZaehler"))), clsAuftragPosition)
                End If
            End If
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Uses the same status test as NachtragPositionenLinks, so the list is never Nothing when
    ''' Count is read.
    ''' </summary>
    Public Overridable ReadOnly Property IsAngebotVorgaengerPos As Boolean
        Get
            If ParentPositionCollection.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAngebot OrElse ParentPositionCollection.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.MinStatus Then
                Return NachtragPositionenLinks.Count > 0
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' A value is kept only while no data row backs the position; the notification is raised either
    ''' way, so a binding rereads and shows the unchanged value when the set was ignored.
    ''' </summary>
    Public Property PreisPro As Double
        Get
            Return dblPreisPro
        End Get
        Set(value As Double)
            If objRow Is Nothing Then
                dblPreisPro = value
            End If
            PropertyChanged("PreisPro")
        End Set
    End Property

    Public Function ExistsKalkDatenCache() As Boolean
        Return objKalkDatenCache IsNot Nothing
    End Function

    ''' <summary>
    ''' An existing cache is kept, so repeated calls do not replace what was stored first.
    ''' </summary>
    Public Sub CreateKalkDatenCache()
        If objKalkDatenCache Is Nothing Then objKalkDatenCache = New clsPositionKalkCache(Me)
    End Sub

    Public Sub KalkDatenCacheUebernehmen()
        ' Copies the cached values into this position; it does nothing when no cache was created.
        If objKalkDatenCache IsNot Nothing Then objKalkDatenCache.CopyTo(Me)
    End Sub

    Public Sub RemoveKalkDatenCache()
        objKalkDatenCache = Nothing
    End Sub

    ''' <summary>
    ''' The base version passes 0 as the first argument; derived classes may supply other details.
    ''' </summary>
    Public Overridable Function CreateKalkDetails() As clsKalkulationDetails
        Return New clsKalkulationDetails(0, Me)
    End Function

    ''' <summary>
    ''' Acts only on groups and hierarchy levels. A share above 1 counts as a percentage: 30 becomes
    ''' 0.3, leaving 0.7 for hours. With 10 target hours, 600 * 0.3 = 180 minutes over 400 total
    ''' minus 100 fixed minutes gives FaktorMinuten 0.6. Ten times 0.7 over 14 hours with no fixed
    ''' details gives FaktorStunden 0.5. A factor stays 1 when its share is 0.
    ''' </summary>
    Public Shared Sub SetSollLohnwerte(Pos As clsBaseAuftragPosition, NeueSollStunden As Double, LohnminutenProz As Double)
        If Pos.Zeilentyp = AuftragPositionsarten.Gruppe OrElse Pos.IsHierarchiestufe Then
            If LohnminutenProz > 1 Then LohnminutenProz /= 100
            Dim FaktorMinuten As Double = 1
            Dim FaktorStunden As Double = 1
            Dim AnteilStunden As Double = 1 - LohnminutenProz
            If LohnminutenProz > 0 Then
                If Pos.KalkDetails_Fix IsNot Nothing Then
                    FaktorMinuten = NeueSollStunden * 60 * LohnminutenProz / (Pos.KalkDetails.LohnMinuten - Pos.KalkDetails_Fix.LohnMinuten)
                Else
                    FaktorMinuten = NeueSollStunden * 60 * LohnminutenProz / Pos.KalkDetails.LohnMinuten
                End If
            End If
            If AnteilStunden > 0 Then
                If Pos.KalkDetails_Fix IsNot Nothing Then
                    FaktorStunden = NeueSollStunden * (1 - LohnminutenProz) / (Pos.KalkDetails.LohnStunden - Pos.KalkDetails_Fix.LohnStunden)
                Else
                    FaktorStunden = NeueSollStunden * (1 - LohnminutenProz) / Pos.KalkDetails.LohnStunden
                End If
            End If
            Dim AktPos As clsBaseAuftragPosition = Pos
            Dim Geaendert As Boolean = False
            ' Walks forward from Pos through its lower hierarchy levels. When Pos starts a
            ' package, the condition stays true until the package end or the end of the list.
            Do While AktPos IsNot Nothing AndAlso (AktPos.Equals(Pos) OrElse AktPos.HierarchieKleiner(Pos) OrElse Pos.IsPaketAnfang)
                ' Ignored, no-charge, alternative, eventual and fixed-price positions and those
                ' without a price keep their values.
                If AktPos.IsPositionMitPreis() AndAlso (Not AktPos.Ignorieren AndAlso Not AktPos.OhneBerechnung AndAlso Not AktPos.Alternativ AndAlso Not AktPos.Eventual AndAlso Not AktPos.Fixpreis) Then
                    Geaendert = False
                    If FaktorMinuten <> 1 AndAlso Not AktPos.Lohnminuten = 0 Then
                        AktPos.Lohnminuten = evrovanProjektauftrag.SetNachkomma(AktPos.Lohnminuten * FaktorMinuten, 2)
                        Geaendert = True
                    End If
                    ' Hourly wage rows always get the displayed quantity scaled and a price
                    ' update, even when the factor is 1.
                    If AktPos.Zeilentyp = AuftragPositionsarten.Z_StundenLohn Then
                        AktPos.AktAnzeigeMenge = evrovanProjektauftrag.SetNachkomma(AktPos.AktAnzeigeMenge * FaktorStunden, 2)
                        Geaendert = True
                    End If
                    If FaktorStunden <> 1 AndAlso Not AktPos.StundenAnzahl = 0 Then
                        ' StundenAnzahl is nullable here, so .Value is read after the zero check
                        ' above.
                        AktPos.StundenAnzahl = evrovanProjektauftrag.SetNachkomma((AktPos.StundenAnzahl * FaktorStunden).Value, 2)
                        Geaendert = True
                    End If
                    If Geaendert Then AktPos.UpdatePreisAusgabe()
                End If
                ' Ends the walk at the package end so positions after the package stay unchanged.
                If Pos.IsPaketAnfang AndAlso AktPos.IsPaketEnde Then
                    AktPos = Nothing
                Else
                    AktPos = AktPos.NextPosition
                End If
            Loop
        End If
    End Sub

End Class
