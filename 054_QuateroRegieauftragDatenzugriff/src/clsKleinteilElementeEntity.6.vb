' Extends the order position entity with saving of its heating-label row, hierarchy comparisons by
' row type, import of article data with price multipliers, row display brushes, print values for
' the GoBD memo, its constructors and checks for invoice-closing positions. An article search
' flows through ReadFromArtikelSuche into the ReadFromArtikel overloads, which derive Vk1, Vk2,
' Multi and MultiZuschlag from EK, Brutto and the order's multiplier settings. Most members reach
' data through ParentPositionCollection and its Regieauftrag, so a constructor must set the
' collection before they are used. Two cached values, blnFarbeInitialisiert and
' bytIsRechAbschlussPosition, keep lookups from repeating once they have produced a result.
Option Compare Text
Option Explicit On
Option Infer Off

Imports Quatero.Basis.WPF
Imports Quatero.Drucken.Interfaces
Imports Quatero.Drucken.Interfaces.Enumerations
Imports Quatero.Drucken.Interfaces.Sätze
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.evrovanBasis
Imports Quatero.Basis.Registry
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.Kundendienst.Allgemein.ClsProgStart
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Artikel.Suchen
Imports Quatero.Artikel.Daten.Sätze
Imports System.Windows
Imports System.Windows.Media
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports Quatero.Basis.evrovanProjekte


Partial Public Class clsKleinteilElementeEntity
    Inherits clsBaseProjektRegiePosition
    Implements INotifyPropertyChanged
    Implements IEvrovanEingabeschemaToModel
    Implements IPositionDateilinkverarbeitung

    Private strPosBemerkung As String = ""
    Private blnIsExpanded As Boolean = False
    Private objWarnungen As ObservableCollection(Of clsPositionFehlerWarnung) = New ObservableCollection(Of clsPositionFehlerWarnung)
    Private strZuschlGr As String = ""
    ''' <summary>
    ''' Three-state cache for IsRechAbschlussPosition: 2 means not yet determined, 1 means true and
    ''' 0 means false.
    ''' </summary>
    Private bytIsRechAbschlussPosition As Byte = 2

    ''' <summary>
    ''' Persists the heating-label data of this position. Without a linked row, a new row keyed by
    ''' KopfNummer and Zähler is created, but only when data was chosen. A changed row is deleted
    ''' when Produkttyp is 0 and the label is not relevant, and is updated otherwise. A Nothing
    ''' label or an unchanged row causes no database call.
    ''' </summary>
    Public Sub SaveChangesHeatingLabel()
        If objHeatinglabel IsNot Nothing Then
            Dim HLAdapter As New tblKleinteil_Positionen_HLTableAdapters.Kleinteil_Positionen_HLTableAdapter
            If objHeatinglabel.Row Is Nothing Then
                If objHeatinglabel.DatenGewählt() Then
                    ' The row comes from the table shared by the whole collection, so the adapter
                    ' update below writes it together with any other pending rows in that table.
                    Dim NeueRow As tblKleinteil_Positionen_HL.Kleinteil_Positionen_HLRow = ParentPositionCollection.PosHLDataTable.NewKleinteil_Positionen_HLRow()
                    With objHeatinglabel
                        NeueRow.KopfNummer = KopfNummer
                        NeueRow.LaufendeNummer = Zähler
                        NeueRow.HeizungslabelRelevant = .HeizungslabelRelevant
                        NeueRow.Produkttyp = .Produkttyp
                        NeueRow.LieferantenID = .LieferantenID
                        NeueRow.Produktnummer = .Produktnummer
                        NeueRow.GTIN = .GTIN
                        ParentPositionCollection.PosHLDataTable.AddKleinteil_Positionen_HLRow(NeueRow)
                    End With
                    ' Linking the new row sends the next call into the changed-row branch, so the
                    ' same label is not inserted twice.
                    objHeatinglabel.Row = NeueRow
                    ' Update sends every pending change in PosHLDataTable, not only this
                    ' position's row.
                    HLAdapter.Update(ParentPositionCollection.PosHLDataTable)
                End If
            ElseIf objHeatinglabel.Row.RowState <> DataRowState.Unchanged Then
                If objHeatinglabel.Produkttyp = 0 AndAlso Not objHeatinglabel.HeizungslabelRelevant Then
                    ParentPositionCollection.PosHLDataTable.RemoveKleinteil_Positionen_HLRow(objHeatinglabel.Row)
                    objHeatinglabel.Row.Delete()
                    HLAdapter.Update(ParentPositionCollection.PosHLDataTable)
                    ' Dropping the label makes later calls return at once until a new label object
                    ' is assigned.
                    objHeatinglabel = Nothing
                Else
                    HLAdapter.Update(ParentPositionCollection.PosHLDataTable)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The hierarchy level is the row type passed through ZeilentypAnpassen.
    ''' </summary>
    Public Overrides Function HStufe() As Integer
        HStufe = ZeilentypAnpassen(CInt(Zeilentyp))
        Exit Function
    End Function

    ''' <summary>
    ''' Every hierarchy overload converts both row types to Integer and delegates to the module
    ''' function of the same name, so the ordering rules live there. The entity overloads compare
    ''' with another position's Zeilentyp, and the enum overloads compare with a given position
    ''' kind.
    ''' </summary>
    Public Function HierarchieHöher(ByVal HöherAls As clsKleinteilElementeEntity)
        Return Quatero.Basis.evrovanProjektauftrag.HierarchieHöher(CInt(Zeilentyp), CInt(HöherAls.Zeilentyp))
    End Function

    Public Function HierarchieHöher(ByVal HöherAls As Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten)
        Return Quatero.Basis.evrovanProjektauftrag.HierarchieHöher(CInt(Zeilentyp), CInt(HöherAls))
    End Function

    Public Function HierarchieHöherGleich(ByVal HöherAls As clsKleinteilElementeEntity)
        Return Quatero.Basis.evrovanProjektauftrag.HierarchieHöherGleich(CInt(Zeilentyp), CInt(HöherAls.Zeilentyp))
    End Function

    Public Function HierarchieHöherGleich(ByVal HöherAls As Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten)
        Return Quatero.Basis.evrovanProjektauftrag.HierarchieHöherGleich(CInt(Zeilentyp), CInt(HöherAls))
    End Function

    Public Function HierarchieKleiner(ByVal KleinerAls As clsKleinteilElementeEntity)
        Return Quatero.Basis.evrovanProjektauftrag.HierarchieKleiner(CInt(Zeilentyp), CInt(KleinerAls.Zeilentyp))
    End Function

    Public Function HierarchieKleiner(ByVal KleinerAls As Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten)
        Return Quatero.Basis.evrovanProjektauftrag.HierarchieKleiner(CInt(Zeilentyp), CInt(KleinerAls))
    End Function

    Public Function HierarchieKleinerGleich(ByVal KleinerAls As clsKleinteilElementeEntity)
        Return Quatero.Basis.evrovanProjektauftrag.HierarchieKleinerGleich(CInt(Zeilentyp), CInt(KleinerAls.Zeilentyp))
    End Function

    Public Function HierarchieKleinerGleich(ByVal KleinerAls As Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten)
        Return Quatero.Basis.evrovanProjektauftrag.HierarchieKleinerGleich(CInt(Zeilentyp), CInt(KleinerAls))
    End Function

    Public Function HierarchieGleich(ByVal Gleich As clsKleinteilElementeEntity)
        Return Quatero.Basis.evrovanProjektauftrag.HierarchieGleich(CInt(Zeilentyp), CInt(Gleich.Zeilentyp))
    End Function

    Public Function HierarchieGleich(ByVal Gleich As Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten)
        Return Quatero.Basis.evrovanProjektauftrag.HierarchieGleich(CInt(Zeilentyp), CInt(Gleich))
    End Function

    ''' <summary>
    ''' Passes Not GAEB_Modus_Bieter_Bearbeitung as the first flag and True for the other two flags.
    ''' </summary>
    Overrides Sub ReadFromArtikelSuche(ByVal objSource As Suche)
        Me.ReadFromArtikelSuche(objSource, Not Me.Regieauftrag.GAEB_Modus_Bieter_Bearbeitung, True, True)
    End Sub

    ''' <summary>
    ''' This override ignores Unterartikel, Rohstoffe and MaterialÜbernehmen and forwards to the
    ''' four-argument overload.
    ''' </summary>
    Overrides Sub ReadFromArtikel(ByVal objSource As ArtikelSuchSatz, ByVal Unterartikel As Microsoft.VisualBasic.Collection, ByVal Dateilinks As Microsoft.VisualBasic.Collection, ByVal Rohstoffe As Microsoft.VisualBasic.Collection, ByVal KurzTextÜbernehmen As Boolean, ByVal LohnminutenÜbernehmen As Boolean, ByVal MaterialÜbernehmen As Boolean)
        ReadFromArtikel(objSource, Dateilinks, KurzTextÜbernehmen, LohnminutenÜbernehmen)
    End Sub

    ''' <summary>
    ''' Copies identity, price and text data from an article record and derives the multipliers.
    ''' Multi relates the list price to Brutto, or to EK when Brutto is 0. MultiZuschlag relates the
    ''' price after surcharge to EK. When EK is non-zero, ParentPositionCollection and its
    ''' Regieauftrag must be set.
    ''' </summary>
    Public Overloads Sub ReadFromArtikel(ByVal objSource As ArtikelSuchSatz, ByVal Dateilinks As Microsoft.VisualBasic.Collection, ByVal KurzTextÜbernehmen As Boolean, ByVal LohnminutenÜbernehmen As Boolean)
        Dim ListenVK As Double

        Kennziffer = objSource.Regie_PositionsKennung
        ' Change notification for Zeilentyp is raised right after Kennziffer is assigned, so views
        ' bound to Zeilentyp read it again.
        PropertyChanged("Zeilentyp")

        ArtikelIdent = objSource.ArtikelID

        HKZ = objSource.HKZ

        BestellNummer = objSource.BestellNr

        ArtikelNummer = objSource.ArtikelNummer

        MATCHCODE = objSource.Matchcode
        AlternativeArtikelNr = objSource.AlternativeArtikelNr

        With objSource
            EK = .EK
            ' These defaults are replaced in the block below whenever EK is non-zero.
            If objSource.KZ = 60 Then
                'Multis 1 setzen für Lohnstunden / Fix / Festzuschläge
                Multi = 1
                MultiZuschlag = 1
            Else
                Multi = .VKMultiKleinteile
                MultiZuschlag = objSource.RegieZuschlagsMultiFest
            End If

            ' Setting "Fremd" takes LohnMinuten; any other setting, or a missing order, takes
            ' LohnminutenEigen. LohnminutenÜbernehmen can overwrite this value further down.
            If Not Regieauftrag Is Nothing AndAlso Regieauftrag.VorgabeMinutenWahl = "Fremd" Then
                Lohnminuten = .LohnMinuten
            Else
                Lohnminuten = .LohnminutenEigen
            End If


            ListenVK = .ListenVk
            ' Starts as the article's surcharge price. It stays at that value when EK is 0 or when
            ' the article carries a surcharge price.
            Dim VKNachZuschlag As Double = .ZuschlagVKKleinteile
            ZuschlGr = objSource.ZuschlagGruppe


            ' Comparing a Double with Nothing tests against 0, so this block runs only for a
            ' non-zero EK. That also keeps the divisions by EK below from dividing by zero.
            If objSource.EK <> Nothing Then
                'Multiplikatoren berechnen
                If ParentPositionCollection.Regieauftrag.RegieDaten.ListeMulti = 0 Then
                    'Festen Multiplikator laut Einstellung verwenden
                    ListenVK = EK * RegistryDouble.GetSetting(RegistrySection.RegieAuftrag, "MultiVorgabe", 1.0)
                Else
                    'Hier prüfen, ob BruttoEK verfügbar. Wenn ja, BruttoEK * Multi = VK (Preise können abweichen, manuell wurde das VK angepasst, EK<>BruttoEK)
                    If objSource.Brutto <> 0 Then
                        ' Example: Brutto 100 and ListeMulti 1.2 give ListenVK 120, and then Multi
                        ' = 120 / 100 = 1.2.
                        ListenVK = CDbl(objSource.Brutto) * ParentPositionCollection.Regieauftrag.RegieDaten.ListeMulti
                    Else
                        ListenVK = EK * ParentPositionCollection.Regieauftrag.RegieDaten.ListeMulti
                    End If
                End If
                ' A list price of 0, for example from a registry multiplier of 0, falls back to EK
                ' as the list price with Multi 1.
                If ListenVK <> 0 Then
                    If objSource.Brutto <> 0 Then  'Kann bei manuellem Eintrag vorkommen, deshalb abfragen, um Dividieren durch Null zu vermeiden
                        Multi = CDbl(ListenVK / CDbl(.Brutto))
                    Else
                        ' Here ListenVK was EK * ListeMulti, so Multi comes out equal to
                        ' ListeMulti. Example: EK 50 and ListeMulti 1.5 give 75, and 75 / 50 =
                        ' 1.5.
                        Multi = CDbl(ListenVK / CDbl(.EK))
                    End If
                Else
                    ListenVK = EK
                    Multi = 1
                End If

                ' In this branch VKNachZuschlag keeps the article's surcharge price from above, so
                ' Vk2 equals that price. Example: surcharge price 65 and EK 50 give MultiZuschlag
                ' 1.3.
                If .ZuschlagVKKleinteile <> 0 Then
                    'Berechnung anders, da eventuell Kaufmäßig gerundet werden soll. Sonst wird hier der Bruttoepreis ausgerechnet
                    MultiZuschlag = CDbl(.ZuschlagVKKleinteile / .EK)
                Else
                    'Multi Zuschlag berechnen
                    If ParentPositionCollection.Regieauftrag.RegieDaten.ZuschlagMulti = 0 Then
                        'Festen Multiplikator laut Einstellung verwenden
                        VKNachZuschlag = EK * RegistryDouble.GetSetting(RegistrySection.RegieAuftrag, "MultiVorgabe", 1.0)
                    Else
                        VKNachZuschlag = EK * ParentPositionCollection.Regieauftrag.RegieDaten.ZuschlagMulti
                    End If
                    'Kaufmäßige Rundung bei VK nach Zuschlag
                    VKNachZuschlag = clsKleinteilElementeCollection.VKPreiseRunden(VKNachZuschlag, "JA")

                    ' The ratio is taken after rounding, so EK * MultiZuschlag reproduces the
                    ' rounded price rather than the raw multiplier.
                    MultiZuschlag = VKNachZuschlag / EK
                End If
            End If
            ' Both prices are always written. With EK 0 they hold the article's ListenVk and
            ' ZuschlagVKKleinteile unchanged.
            Vk1 = ListenVK
            Vk2 = VKNachZuschlag
            Rabatt = CDbl(.Rabatt)
            ' When requested, this replaces the minutes chosen above by the article's LohnMinuten,
            ' whatever VorgabeMinutenWahl says.
            If LohnminutenÜbernehmen Then
                Lohnminuten = .LohnMinuten
            End If

            MengenEinheit = .MengenEinheit

            ' Without the flag, the position keeps its existing short and long texts.
            If KurzTextÜbernehmen Then
                Kurz1 = .Text1
                Kurz2 = .Text2
                Kurz3 = .Text3
                Langtext = .Langtext
            End If


            Brutto = CDbl(.Brutto)

            ' Only the internal order number kind changes the row type here. Any other Kennung
            ' leaves Zeilentyp as it was.
            If .Kennung = Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.InterneBestellnummer Then
                Zeilentyp = .Kennung
            End If

            ' The Provision flag is only ever set to True here, never cleared.
            If Zeilentyp = Quatero.ProjektRegieauftrag.Basis.AuftragPositionsarten.Provision Then Provision = True

        End With

    End Sub

    ''' <summary>
    ''' Selected rows return no brush. Otherwise the colour is looked up once and cached in
    ''' objAnzeigeFarbe. A transparent colour (#00000000) leaves the cached brush untouched. Without
    ''' a parent collection nothing is marked as initialised, so the lookup is tried again on the
    ''' next read.
    ''' </summary>
    Public ReadOnly Property AnzeigeFarbe() As Brush
        Get
            If Selected1 = True Then
                Return Nothing
            Else
                If blnFarbeInitialisiert = False Then
                    If ParentPositionCollection IsNot Nothing Then
                        ' The colour is converted through its string form into a brush.
                        Dim brushConverter As New BrushConverter()
                        Dim objColorPos As Color = ParentPositionCollection.Regieauftrag.GetAnzeigeFarbe(Zeilentyp)
                        If objColorPos.ToString <> "#00000000" Then
                            objAnzeigeFarbe = CType(brushConverter.ConvertFrom(objColorPos.ToString()), Brush)
                        End If
                        blnFarbeInitialisiert = True
                    End If
                End If
                Return objAnzeigeFarbe
            End If
        End Get
    End Property

    ''' <summary>
    ''' A new gradient is built on every read. A package start fades from yellow at the top into the
    ''' row colour, which is reached at 0.7. A package end does the same starting from the bottom.
    ''' Every other row gets two stops of the row colour at 0.5, which is a solid fill. A
    ''' transparent colour or a missing parent returns the brush stored earlier, which may be
    ''' Nothing.
    ''' </summary>
    Public ReadOnly Property AnzeigeFarbeBrush() As LinearGradientBrush
        Get
            If Not ParentPositionCollection Is Nothing Then
                Dim objColorPos As Color = ParentPositionCollection.Regieauftrag.GetAnzeigeFarbe(Zeilentyp)
                Dim objColorBack As Color = Colors.Yellow
                If objColorPos.ToString <> "#00000000" Then
                    objAnzeigeFarbeBrush = New LinearGradientBrush
                    If IsPaketAnfang Then
                        objAnzeigeFarbeBrush.StartPoint = New Point(0.5, 0)
                        objAnzeigeFarbeBrush.EndPoint = New Point(0.5, 1)
                        objAnzeigeFarbeBrush.GradientStops.Add(New GradientStop(objColorBack, 0))
                        objAnzeigeFarbeBrush.GradientStops.Add(New GradientStop(objColorPos, 0.7))
                    ElseIf IsPaketEnde Then
                        objAnzeigeFarbeBrush.StartPoint = New Point(0.5, 1)
                        objAnzeigeFarbeBrush.EndPoint = New Point(0.5, 0)
                        objAnzeigeFarbeBrush.GradientStops.Add(New GradientStop(objColorBack, 0))
                        objAnzeigeFarbeBrush.GradientStops.Add(New GradientStop(objColorPos, 0.7))
                    Else
                        objAnzeigeFarbeBrush.StartPoint = New Point(0.5, 0)
                        objAnzeigeFarbeBrush.EndPoint = New Point(0.5, 1)
                        objAnzeigeFarbeBrush.GradientStops.Add(New GradientStop(objColorPos, 0.5))
                        objAnzeigeFarbeBrush.GradientStops.Add(New GradientStop(objColorPos, 0.5))
                    End If
                End If
            End If
            Return objAnzeigeFarbeBrush

        End Get
    End Property


#Region " GoBD Properties "
    ' WICHTIG: Diese Properties werden für das GoBD-Memo verwendet
    ' und sind sowohl für tblKleinteil_Positionen_TI(Writeonly) als
    ' auch für clsKleinteilElementeEntity erforderlich.

    Public ReadOnly Property GoBDDruckEP() As Double
        Get
            ' Hierarchy rows, rows without a price and rows marked OhneBerechnung give 0. A
            ' package start reports its package unit price, and every other position reports its
            ' print unit price.
            If Not IsHierarchiestufe AndAlso IsPositionMitPreis() Then
                If Not Me.OhneBerechnung Then
                    If Me.IsPaketAnfang Then
                        Return PaketEP
                    Else
                        ' Bei allen anderen Positionen (auch Rechnungsabschläge)
                        Return DruckEP
                    End If
                End If
                Return 0
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Uses the same selection as GoBDDruckEP, but returns the total price, PaketGP or DruckGP.
    ''' </summary>
    Public ReadOnly Property GoBDDruckGP() As Double
        Get
            If Not IsHierarchiestufe AndAlso IsPositionMitPreis() Then
                If Not Me.OhneBerechnung Then
                    If Me.IsPaketAnfang Then
                        Return PaketGP
                    Else
                        ' Bei allen anderen Positionen (auch Rechnungsabschläge)
                        Return DruckGP
                    End If
                End If
                Return 0
            Else
                Return 0
            End If
        End Get
    End Property

    Public ReadOnly Property GoBDRechnungNr() As String
        Get
            ' Requires Regieauftrag to be set.
            Return Me.Regieauftrag.RechnungNr
        End Get
    End Property

#End Region

#Region "Konstruktoren und Constructions"

    ''' <summary>
    ''' Creates the entity without a data row.
    ''' </summary>
    Public Sub New(ByVal P As clsKleinteilElementeCollection, _
                   ByVal Zeilentyp As Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten)
        Me.New(P, Zeilentyp, False)
    End Sub

    ''' <summary>
    ''' With CreateDataRow, a new row is appended to the order's PositionenTable and numbered one
    ''' above the highest LaufendeNummer and Zähler already in that table. For example, maxima 7 and
    ''' 12 give 8 and 13, and an empty table gives 1 and 1. Without the flag, the entity has no row
    ''' and takes KopfNummer from the collection.
    ''' </summary>
    Public Sub New(ByVal P As clsKleinteilElementeCollection, _
                            ByVal Zeilentyp As Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten, _
                            ByVal CreateDataRow As Boolean)
        Dim LNR As Integer
        Dim Zähler As Integer

        Me.ParentPositionCollection = P
        If CreateDataRow Then
            objRow = ParentPositionCollection.Regieauftrag.PositionenTable.NewKleinteilElementeRow
            KopfNummer = ParentPositionCollection.Regieauftrag.AuftragNr
            LNR = 0 : Zähler = 0
            ' The new row is added only after this scan, so it does not take part in its own
            ' maximum.
            For Each R As tblKleinteilElemente.KleinteilElementeRow In ParentPositionCollection.Regieauftrag.PositionenTable.Rows
                If LNR < R.LaufendeNummer Then LNR = R.LaufendeNummer
                If Zähler < R.Zähler Then Zähler = R.Zähler
            Next
            Me.LaufendeNummer = LNR + 1
            ' Me is needed here because the local Zähler hides the property of the same name.
            Me.Zähler = Zähler + 1
            ParentPositionCollection.Regieauftrag.PositionenTable.AddKleinteilElementeRow(CType(objRow, tblKleinteilElemente.KleinteilElementeRow))
        Else
            objRow = Nothing
            KopfNummer = ParentPositionCollection.AuftragNr
        End If
        Me.Zeilentyp = Zeilentyp

    End Sub

    ''' <summary>
    ''' Wraps an existing row without assigning any of its values.
    ''' </summary>
    Public Sub New(ByVal P As clsKleinteilElementeCollection, _
                    ByVal R As tblKleinteilElemente.KleinteilElementeRow)

        Me.ParentPositionCollection = P
        objRow = R

    End Sub

    ''' <summary>
    ''' Leaves both the parent collection and the row unset, so they must be assigned before any
    ''' member that reaches the collection is used.
    ''' </summary>
    Public Sub New()
    End Sub

#End Region


#Region " Zuschlag und Fahrzeug "

    Private Sub ZuschlagKalkulieren()

    End Sub

    ''' <summary>
    ''' The result is determined once, on the first read where Regieauftrag is set. It is true only
    ''' when BestellNummer is an internal order number but not an execution description. Later reads
    ''' return the cached value even if BestellNummer changes. Without Regieauftrag the property
    ''' returns False and caches nothing.
    ''' </summary>
    Public ReadOnly Property IsRechAbschlussPosition() As Boolean
        Get
            If bytIsRechAbschlussPosition = 2 AndAlso Not Regieauftrag Is Nothing Then
                If Regieauftrag.GetInterneBestellnummern.IsInterneBestellnummer(BestellNummer) AndAlso _
                   Not Regieauftrag.GetInterneBestellnummern.IsAusführungsbeschreibung(BestellNummer) Then
                    bytIsRechAbschlussPosition = 1
                Else
                    bytIsRechAbschlussPosition = 0
                End If
            End If
            Return bytIsRechAbschlussPosition = 1
        End Get
    End Property

    ''' <summary>
    ''' The four functions narrow the closing-position check to one kind of internal order number
    ''' each. Because of AndAlso, Regieauftrag is queried a second time only when the base check is
    ''' true.
    ''' </summary>
    Public Function IsRechAbschlussPosition_MwSt() As Boolean
        Return IsRechAbschlussPosition() AndAlso Regieauftrag.GetInterneBestellnummern.IsBestellNummer_MWST(BestellNummer)
    End Function

    Public Function IsRechAbschlussPosition_SummeMwSt() As Boolean
        Return IsRechAbschlussPosition() AndAlso Regieauftrag.GetInterneBestellnummern.IsBestellNummer_SumMWST(BestellNummer)
    End Function

    Public Function IsRechAbschlussPosition_ZwischensummeBuchen() As Boolean
        Return IsRechAbschlussPosition() AndAlso Regieauftrag.GetInterneBestellnummern.IsBestellNummer_ZwischensummeBuchen(BestellNummer)
    End Function

    Public Function IsRechAbschlussPosition_ZwischensummeSkonto() As Boolean
        Return IsRechAbschlussPosition() AndAlso Regieauftrag.GetInterneBestellnummern.IsBestellNummer_ZwischensummeFürSkonto(BestellNummer)
    End Function

#End Region

End Class
