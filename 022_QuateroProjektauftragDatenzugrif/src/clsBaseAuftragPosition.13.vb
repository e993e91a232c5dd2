' Exposes the editable fields of an order position (surcharge group, order and article numbers,
' labour minutes, labour price rates, quantities and short and long texts) as properties that
' notify listeners through PropertyChanged. Most values live in one of three stores: the
' calculation cache objKalkDatenCache, the data row objRow, or a private field when neither
' exists. Getters and setters pick the store in a fixed order, which differs between some
' properties. Hierarchy-level positions read averages from KalkDetails, and plain "Direkt" and
' "Temp" variants write a store without the follow-up work of the main setter. Boolean update
' flags keep setters that call each other from running again while they are already running.
' Option Compare Text makes every string comparison here case-insensitive, including the checks
' against "" and the MinutenWahl constants.
Option Compare Text

Imports Quatero.ProjektRegieauftrag.Basis
Imports System.Windows.Forms
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Basis.Datentypen
Imports System.ServiceModel
Imports Quatero.Basis.IxmeTo.wndProjektauftrag


Partial Public MustInherit Class clsBaseAuftragPosition
    Inherits clsBaseProjektRegiePosition

#Region "Konstanten"
#End Region

#Region "Member"
#End Region

#Region "Position: Allgemein"
#End Region

#Region "Position: Auftragsdaten"
#Region "Documentation"
    'Quellfelder Bestellnummer, HKZ, Kurz1, Kurz2, Kurz3, Kurz4, Langtext, Artikelnummer, Arbeitstitel:
    'Objekte des Typs clsAuftragsdaten und deren Alter ego clsAuftragsdatenEntry
    'Die Informationen aus den Auftragsdaten können auch noch nicht gespeichert sein...
    'Deshalb keine blnNotSavedRecord-Prüfung, obwohl diese Daten Bestandteil der Position sind.
#End Region
#Region "Allgemein"
    ''' <summary>
    ''' The getter prefers the calculation cache, then the data row, then strZuschlagGruppe. The
    ''' setter may also pull labour rates for the new group from the order and refresh the price
    ''' output.
    ''' </summary>
    Public Overridable Property ZuschlagGruppe() As String
        Get
            If objKalkDatenCache IsNot Nothing Then
                Return objKalkDatenCache.Zuschlaggruppe
            Else
                If objRow Is Nothing Then
                    Return strZuschlagGruppe
                Else
                    Return objRow.Item("ZuschlagGruppe").ToString
                End If
            End If
        End Get
        Set(ByVal value As String)
#Region "Documentation"
            'Sobald ZuschlagGruppe einen anderen Wert erhält,
            'werden aus der ClsProjektauftrag, Zuschlaggruppendaten der entsprechenden ZuschlagGruppe gesucht.
            ' Wenn vorhanden:
            '   Multi, PreisProLohnMinute und Gemeinkosten, LohngebKosten erhalten die gefundenen Werte. Dabei erfolgt kein Property-Changed.
            '   Danach PreisAusgabe und PropertyChanged-Event für Ausgabe des Preises
            ' Wenn nicht vorhanden, der Werte wird auch in Property Gespeichert.           

#End Region
            ' blnBeiZuschlaggruppeUpdate is raised while the lookup and the price refresh run, so
            ' any assignment to ZuschlagGruppe made during that work is ignored instead of
            ' starting the same lookup again.
            If Not blnBeiZuschlaggruppeUpdate Then
                If objKalkDatenCache IsNot Nothing Then
                    blnBeiZuschlaggruppeUpdate = True
                    ' With a cache the group is written straight into it, so no
                    ' ZuschlagGruppeDirekt notification is raised on this path.
                    objKalkDatenCache.Zuschlaggruppe = value
                    ' An empty group is stored, but no lookup is done, so the labour rates already
                    ' on the position stay as they are.
                    If value <> "" Then
                        ' The price output is refreshed only when the lookup returns True. That
                        ' needs the group to exist, Lohnminuten to be non-zero and the group's
                        ' price per minute to be above zero.
                        If AktualisiereLohnDatenÜberZuschlaggruppe() Then
                            UpdatePreisAusgabe()
                        End If
                    End If
                    blnBeiZuschlaggruppeUpdate = False
                Else
                    ' Without a cache, storing goes through ZuschlagGruppeDirekt. It writes the
                    ' row or the field and raises its own notifications, but only when the value
                    ' differs from the current one.
                    ZuschlagGruppeDirekt = value
                    'Gesucht werden die Kalkdaten der Zuschlaggruppe
                    blnBeiZuschlaggruppeUpdate = True
                    If value <> "" Then
                        If AktualisiereLohnDatenÜberZuschlaggruppe() Then
                            'Aktualisierte Informationen in Texte umsetzen
                            UpdatePreisAusgabe()
                        End If
                    End If
                    blnBeiZuschlaggruppeUpdate = False
                End If
                ' This notification is raised on every assignment outside the guard, even when the
                ' value did not change.
                PropertyChanged("ZuschlagGruppe")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Shares the getter logic of ZuschlagGruppe. The setter only stores the value and notifies,
    ''' and never looks up labour rates.
    ''' </summary>
    Public Overridable Property ZuschlagGruppeDirekt() As String
#Region "Documentation"
        'Die Eigenschaft wird für die Übernahme der Positionszuschlaggruppendaten benötigt
#End Region
        Get
            If objKalkDatenCache IsNot Nothing Then
                Return objKalkDatenCache.Zuschlaggruppe
            Else
                If objRow Is Nothing Then
                    Return strZuschlagGruppe
                Else
                    Return objRow.Item("ZuschlagGruppe").ToString
                End If
            End If
        End Get
        Set(ByVal value As String)
            ' Because comparison ignores case, changing only the case of the group (for example
            ' "a1" to "A1") counts as no change and is not stored.
            If ZuschlagGruppe <> value Then
                If objKalkDatenCache IsNot Nothing Then
                    objKalkDatenCache.Zuschlaggruppe = value
                Else
                    If objRow Is Nothing Then
                        strZuschlagGruppe = value
                    Else
                        objRow.Item("ZuschlagGruppe") = value
                    End If
                End If
                PropertyChanged("ZuschlagGruppeDirekt", False)
                PropertyChanged("ZuschlagGruppe")
            End If
        End Set
    End Property

    Public Overridable Property LieferMontierenText() As String
        Get
            Return strLieferMontierenText
        End Get
        Set(ByVal value As String)
            strLieferMontierenText = value
            PropertyChanged("LieferMontierenText")
        End Set
    End Property

    ''' <summary>
    ''' Without a data row the base class holds HKZ. With a row, changing HKZ may move the position
    ''' to a new key in the parent collection.
    ''' </summary>
    Public Overrides Property HKZ() As String
        Get
            If objRow Is Nothing Then
                Return MyBase.HKZ
            Else
                Return objRow.Item("HKZ").ToString
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                MyBase.HKZ = value
            Else
                ' The old HKZ is read before the row is overwritten, because the parent collection
                ' needs the previous key to find the position.
                Dim OldHKZ As String = Me.HKZ

                objRow.Item("HKZ") = value
                ' The position is moved only when it already had both parts of the key. When HKZ
                ' is first set from "", nothing is moved.
                If Me.BestellNummer <> "" AndAlso OldHKZ <> "" Then
                    'Nur bei schon vorhandener BestellNummer und HKZ muss die Zeile umgehängt werden
                    ParentPositionCollection.HKZBestellNrChanged(OldHKZ, Me.BestellNummer, Me)
                End If
            End If
            ' Raised on both paths and even when the value is unchanged.
            PropertyChanged("HKZ")
        End Set
    End Property

    ''' <summary>
    ''' The row path notifies only on a real change. The path without a row hands the value to the
    ''' base class and raises no notification here.
    ''' </summary>
    Public Overrides Property ArtikelNummer() As String
        Get
            If objRow Is Nothing Then
                Return MyBase.ArtikelNummer
            Else
                Return objRow.Item("ArtikelNummer").ToString
            End If
        End Get
        Set(ByVal value As String)
            If Me.ArtikelNummer <> value Then
                If objRow Is Nothing Then
                    MyBase.ArtikelNummer = value
                Else
                    objRow.Item("ArtikelNummer") = value

                    PropertyChanged("ArtikelNummer")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Like HKZ, a change of the order number on a row-backed position moves it in the parent
    ''' collection when both key parts were already filled.
    ''' </summary>
    Public Overrides Property BestellNummer() As String
        Get
            If objRow Is Nothing Then
                Return MyBase.BestellNummer
            Else
                Return objRow.Item("BestellNummer").ToString
            End If
        End Get
        Set(ByVal value As String)
            ' The old number is captured before any store is written, so it is still available for
            ' the move below.
            Dim OldBestellNummer As String = Me.BestellNummer
            If objRow Is Nothing Then
                MyBase.BestellNummer = value
            Else
                If objRow.Item("Bestellnummer").ToString <> value Then
                    'Nur Massnahmen ergreifen, wenn sich der Inhalt geändert hat                   
                    objRow.Item("BestellNummer") = value
                    ' The current HKZ is passed with the old order number, which is the mirror of
                    ' the HKZ setter, where the old HKZ is passed with the current number.
                    If Me.HKZ <> "" AndAlso OldBestellNummer <> "" Then
                        'Nur bei schon vorhandener BestellNummer und HKZ muss die Zeile umgehängt werden
                        ParentPositionCollection.HKZBestellNrChanged(Me.HKZ, OldBestellNummer, Me)
                    End If
                End If
            End If
            ' Setting bytIsRechAbschlussPosition to 2 makes IsRechAbschlussPosition work out its
            ' answer again on the next read. This happens on every assignment, even when the
            ' number did not change.
            bytIsRechAbschlussPosition = 2
            PropertyChanged({"BestellNummer", "IsRechAbschlussPosition"})
        End Set
    End Property

    ''' <summary>
    ''' The list is built anew from ParentPositionCollection.BestellwesenDaten on each access, so a
    ''' caller holding it does not see later changes to the ordering data.
    ''' </summary>
    Public Overridable ReadOnly Property BestellwesenDetailInfos() As List(Of clsBestellwesenInfoRow)
        Get
            ' Each read builds a new list of the ordering rows joined to this position's counter.
            Return ParentPositionCollection.BestellwesenDaten.Where(Function(b) Me.LfdZaehler = b.LfdZaehler).Select(Function(b) b).ToList
        End Get
    End Property

    ''' <summary>
    ''' Uses bytIsRechAbschlussPosition as a cache with three states: 2 means not yet known, 1 means
    ''' yes and 0 means no.
    ''' </summary>
    Public ReadOnly Property IsRechAbschlussPosition() As Boolean
#Region "Documentation"
        'Bestimmt, ob eine Position eine Rechnungsabschluss-Position darstellt:
        'Wenn die Bestellnummer eine interne Bestellnummer, aber keine Ausführungsbeschreibung ist.
#End Region
        Get
            ' The lookup runs only in the unknown state. If Projektauftrag is Nothing the state
            ' stays 2, the property returns False and the check is tried again on the next read.
            If bytIsRechAbschlussPosition = 2 Then
                If Me.Projektauftrag IsNot Nothing Then
                    If Me.Projektauftrag.GetInterneBestellnummern.IsInterneBestellnummer(Me.BestellNummer) _
                        AndAlso Not Me.Projektauftrag.GetInterneBestellnummern.IsAusführungsbeschreibung(Me.BestellNummer) Then
                        bytIsRechAbschlussPosition = 1
                    Else
                        bytIsRechAbschlussPosition = 0
                    End If
                End If
            End If
            ' Assigning to the property name sets the return value. The right-hand side compares
            ' the cached byte with 1, so both 0 and 2 give False.
            IsRechAbschlussPosition = bytIsRechAbschlussPosition = 1
        End Get
    End Property

    ''' <summary>
    ''' Same pattern as ArtikelNummer. Only the row path compares, stores and notifies here.
    ''' </summary>
    Public Overrides Property MATCHCODE() As String
        Get
            If objRow Is Nothing Then
                Return MyBase.MATCHCODE
            Else
                Return objRow.Item("MATCHCODE").ToString
            End If
        End Get
        Set(ByVal value As String)
            If Me.MATCHCODE <> value Then
                If objRow Is Nothing Then
                    MyBase.MATCHCODE = value
                Else
                    objRow.Item("MATCHCODE") = value

                    PropertyChanged("MATCHCODE")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Copies the surcharge group's labour rates from the order onto the position and returns True
    ''' only if they were applied. Multi is taken over as soon as the group exists, even when the
    ''' remaining rates are not applied.
    ''' </summary>
    Private Function AktualisiereLohnDatenÜberZuschlaggruppe() As Boolean
#Region "Documentation"
        'Liefert True, wenn ein Satz mit ZuschlagGruppe gefunden wurde
        'Die Multi und PreisProLohnMinute werden die Lohnminuten durch Variablen gelesen,
        'so dass keine eingebundene PreisAusgabe ausgelöst wird.
#End Region
        ' These locals are passed to ZuschlagGruppeExist and read back only after it reports that
        ' the group exists.
        Dim ausgabeMulti As Double
        Dim ausgabePreisEP As Double
        Dim ausgabeGmeinkosten As Double
        Dim ausgabeLohngebKosten As Double
        Dim ausgabeAuslöseProStd As Double


        If Me.Projektauftrag IsNot Nothing Then

            ' The lookup uses the group currently stored on the position, so callers must store
            ' the new group before calling this.
            If Me.Projektauftrag.ZuschlagGruppeExist(ZuschlagGruppe, ausgabeMulti, ausgabePreisEP, ausgabeGmeinkosten, ausgabeLohngebKosten, ausgabeAuslöseProStd) Then
                blnBeiZuschlaggruppeUpdate = True
                Me.Multi = ausgabeMulti
                ' For example, if the group is found with price 0.85 but Lohnminuten is 0, only
                ' Multi changes and the result is False. Setting the minutes later calls this
                ' method again.
                If Me.Lohnminuten <> 0 AndAlso ausgabePreisEP > 0 Then
                    'Lohnminuten können zu Positionen hinzugefügt werden, noch bevor eine Zuschlaggruppe gesetzt wurde.
                    Me.PreisProLohnMinute = ausgabePreisEP
                    ' These assignments must come after PreisProLohnMinute, because that setter
                    ' resets Gemeinkosten and LohngebKosten to the order defaults and
                    ' AuslösungProStd to 0. The other order would lose the group's values.
                    Me.Gemeinkosten = ausgabeGmeinkosten
                    Me.LohngebKosten = ausgabeLohngebKosten
                    Me.AuslösungProStd = ausgabeAuslöseProStd
                    blnBeiZuschlaggruppeUpdate = False
                    Return True
                End If
                blnBeiZuschlaggruppeUpdate = False
            End If
        End If

        Return False
    End Function

    ''' <summary>
    ''' Fallback for positions with no surcharge group: takes the minute price and the two cost
    ''' percentages from the order defaults. AuslösungProStd is not touched, and nothing happens
    ''' when Projektauftrag is Nothing.
    ''' </summary>
    Private Sub AktualisiereLohnDatenÜberAuftragVorgaben()
        'Lohnminuten können zu Positionen hinzugefügt werden, noch bevor eine Zuschlaggruppe gesetzt wurde.
        If Me.Projektauftrag IsNot Nothing Then
            ' The PreisProLohnMinute setter already applies the same two defaults as a side
            ' effect, so the next two lines write the same values again.
            Me.PreisProLohnMinute = Me.Projektauftrag.MontageDMProMin
            Me.Gemeinkosten = Me.Projektauftrag.GemeinkostenVorgabe
            Me.LohngebKosten = Me.Projektauftrag.LohngebundeneKostenVorgabe
        End If
    End Sub

    Public Overridable Property StundenBetrag() As Double
        Get
            Return dblStundenBetrag
        End Get
        Set(ByVal value As Double)
            dblStundenBetrag = value
            PropertyChanged("StundenBetrag")
        End Set
    End Property

    ''' <summary>
    ''' Nullable so that an empty input can be accepted.
    ''' </summary>
    Public Overridable Property StundenAnzahl() As Double?
        Get
            ' A count of 0 is shown as 1 while an hourly amount exists. For example, StundenBetrag
            ' 120 with a stored count of 0 reads as 1 hour.
            If dblStundenAnzahl = 0 AndAlso StundenBetrag <> 0 Then
                Return 1 'Zwischenzeitlich werden beim Berechnen bei StundenBetrag = 0 nicht die Anzahl auf 0 setzen:
                'Das ist nur zulässig, wenn der Betrag mit der Tastatur auf null gesetzt wurde.
            Else
                'Überschreibt den Bildschirminhalt
                Return dblStundenAnzahl
            End If
        End Get
        Set(ByVal value As Double?)
            ' The nullable input goes through UtilDouble.NZ because the backing field is a plain
            ' Double.
            dblStundenAnzahl = UtilDouble.NZ(value)
            PropertyChanged("StundenAnzahl")
        End Set
    End Property

    ''' <summary>
    ''' The getter works out the hourly rate from amount and count and stores it in
    ''' dblEuroProStunde. The setter works the amount out from the rate.
    ''' </summary>
    Public Property EuroProLohnStunde() As Double
        Get
            If StundenBetrag <> 0 OrElse dblEuroProStunde <> 0 Then
                ' A zero count is first written back as 1 through the StundenAnzahl setter, which
                ' also raises its notification, so reading this property can change state.
                If StundenAnzahl = 0 Then
                    StundenAnzahl = 1
                End If
                ' For example, StundenBetrag 150 with StundenAnzahl 2 gives 75 per hour.
                dblEuroProStunde = StundenBetrag / StundenAnzahl
            End If
            Return dblEuroProStunde
        End Get
        Set(ByVal value As Double)
            dblEuroProStunde = value
            ' With a count of 0 only the rate is kept and the amount stays unchanged. Otherwise
            ' the amount becomes count times rate, passed through SetNachkomma with 2.
            If StundenAnzahl <> 0 Then
                StundenBetrag = SetNachkomma(StundenAnzahl * dblEuroProStunde, 2)
            End If
        End Set
    End Property

    ''' <summary>
    ''' For hierarchy levels the average from KalkDetails is scaled by 100, so a stored 0.12 reads
    ''' as 12. Other positions use cache, field or row in that order, and an empty row value reads
    ''' as 0.
    ''' </summary>
    Public Overrides Property Gemeinkosten() As Double
        Get
            If IsHierarchiestufe Then
                'Durchschnitt 
                If KalkDetails IsNot Nothing Then
                    Return KalkDetails.GemeinkostenProzentSchnitt * 100
                Else
                    Return 0
                End If
            Else
                If objKalkDatenCache IsNot Nothing Then
                    Return objKalkDatenCache.GemeinkostenProzent
                ElseIf objRow Is Nothing Then
                    Return dblGemeinkosten
                Else
                    Return UtilDouble.NZ(objRow.Item("Gemeinkosten"), 0.0)
                End If
            End If
        End Get
        Set(ByVal value As Double)
            'Die Prozent werden in der Kalkulation zu Faktoren umgerechnet:
            If Me.Gemeinkosten <> value Then
                ' Hierarchy levels store nothing, because their value is always derived, but the
                ' change notification is still raised.
                If Not IsHierarchiestufe Then
                    If objKalkDatenCache IsNot Nothing Then
                        objKalkDatenCache.GemeinkostenProzent = value
                    ElseIf objRow Is Nothing Then
                        dblGemeinkosten = value
                    Else
                        objRow.Item("Gemeinkosten") = value
                    End If
                End If
                PropertyChanged("Gemeinkosten")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Mirrors Gemeinkosten: an average times 100 for hierarchy levels, otherwise cache, field or
    ''' row.
    ''' </summary>
    Public Overrides Property LohngebKosten() As Double
        Get
            If IsHierarchiestufe Then
                'Durchschnitt je EP
                If KalkDetails IsNot Nothing Then
                    Return KalkDetails.LohnGebKostenProzentSchnitt * 100
                Else
                    Return 0
                End If
            Else
                If objKalkDatenCache IsNot Nothing Then
                    Return objKalkDatenCache.LohnGebKostenProzent
                ElseIf objRow Is Nothing Then
                    Return dblLohngebKosten
                Else
                    Return UtilDouble.NZ(objRow.Item("LohngebKosten"), 0.0)
                End If
            End If
        End Get
        Set(ByVal value As Double)
            'Die Prozent werden in der Kalkulation zu Faktoren umgerechnet
            If LohngebKosten <> value Then
                If Not IsHierarchiestufe Then
                    If objKalkDatenCache IsNot Nothing Then
                        objKalkDatenCache.LohnGebKostenProzent = value
                    ElseIf objRow Is Nothing Then
                        dblLohngebKosten = value
                    Else
                        objRow.Item("LohngebKosten") = value
                    End If
                End If
                PropertyChanged("LohngebKosten")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Only activity rows (Tätigkeit) with an order have work units. The count is Lohnminuten
    ''' divided by the order's minutes per unit, for example 90 / 6 = 15.
    ''' </summary>
    Public Property AnzahlArbeitswerte() As Double
        Get
            If Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Tätigkeit AndAlso Projektauftrag IsNot Nothing Then
                If Projektauftrag.MinutenProArbeitswert > 0 Then
                    Return Lohnminuten / Projektauftrag.MinutenProArbeitswert
                Else
                    Return 0
                End If
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Double)
            ' For other row types, or when the minutes per unit are 0 or less, the assignment is
            ' silently ignored.
            If Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Tätigkeit AndAlso Projektauftrag IsNot Nothing Then
                If Projektauftrag.MinutenProArbeitswert > 0 Then
                    ' Goes through the full Lohnminuten setter, for example 15 × 6 = 90. That
                    ' setter also updates the own or external minutes, may add default rates and
                    ' refreshes the price output.
                    Lohnminuten = Projektauftrag.MinutenProArbeitswert * value
                    PropertyChanged("AnzahlArbeitswerte")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' For hierarchy levels the average from KalkDetails is passed through SetNachkomma with 4.
    ''' Without KalkDetails the base class value is used. Other positions read cache, base class or
    ''' row in that order.
    ''' </summary>
    Public Overrides Property PreisProLohnMinute() As Double
        Get
            If IsHierarchiestufe Then
                If KalkDetails IsNot Nothing Then
                    Return SetNachkomma(KalkDetails.PreisProLohnminuteSchnitt, 4)
                Else
                    Return MyBase.PreisProLohnMinute
                End If
            Else
                If objKalkDatenCache IsNot Nothing Then
                    Return objKalkDatenCache.PreisProLohnminute
                ElseIf objRow Is Nothing Then
                    Return MyBase.PreisProLohnMinute
                Else
                    Return UtilDouble.NZ(objRow.Item("PreisProLohnMinute"), 0.0)
                End If
            End If
        End Get
        Set(ByVal value As Double)
            'Der Vergleich geht bis auf circa 9 Nachkommastellen und verhindere das Update bei Anzeigewert und Eingabewert.
            If Me.PreisProLohnMinute <> value Then
                ' The cache receives the value as given. The base class and the row receive it
                ' rounded to 6 decimals.
                If objKalkDatenCache IsNot Nothing Then
                    objKalkDatenCache.PreisProLohnminute = value
                ElseIf objRow Is Nothing Then
                    MyBase.PreisProLohnMinute = Math.Round(value, 6)
                Else
                    objRow.Item("PreisProLohnMinute") = Math.Round(UtilDouble.NZ(value, 0.0), 6)
                End If
                ' Any real price change resets both cost percentages to the order defaults and
                ' clears AuslösungProStd. Callers that need other values must assign them after
                ' the price.
                Gemeinkosten = Me.Projektauftrag.GemeinkostenVorgabe
                LohngebKosten = Me.Projektauftrag.LohngebundeneKostenVorgabe
                AuslösungProStd = 0
            End If
            ' The notification and the price refresh run even when the price did not change.
            PropertyChanged("LohnminutenEP", False)
            UpdatePreisAusgabe()

        End Set
    End Property

    ''' <summary>
    ''' Picks one entry of the order's minute price list by index and applies its price, cost
    ''' percentages and allowance. The index is kept for the UI.
    ''' </summary>
    Public Overridable Property PreisProLohnminuteElement() As Integer
        Get
            Return objPreisProLohnminuteElement
        End Get
        Set(ByVal value As Integer)
            Debug.Print("PreisProLohnminuteElement")
            ' A negative index skips the lookup, but is still stored, notified and followed by a
            ' price refresh.
            If value >= 0 Then
                With Projektauftrag.AuftragMinutenpreise.Item(value)
                    ' PreisProLohnMinuteDirekt is used so that the default reset in the
                    ' PreisProLohnMinute setter does not overwrite the percentages assigned next
                    ' from the same entry.
                    PreisProLohnMinuteDirekt = .MontageProMinuteDaten
                    Gemeinkosten = .Gemeinkosten
                    LohngebKosten = .LohngebundeneKosten
                    AuslösungProStd = .AuslösungProStd
                End With
            End If
            objPreisProLohnminuteElement = value
            PropertyChanged("PreisProLohnminuteElement")
            UpdatePreisAusgabe()
        End Set
    End Property

    ''' <summary>
    ''' Stores the price without rounding, without resetting the cost percentages and without
    ''' refreshing the price output. Notifications are raised only on a real change.
    ''' </summary>
    Public Property PreisProLohnMinuteDirekt() As Double
        Get
            Return PreisProLohnMinute
        End Get
        Set(ByVal value As Double)
            If Me.PreisProLohnMinute <> value Then
                If objKalkDatenCache IsNot Nothing Then
                    objKalkDatenCache.PreisProLohnminute = value
                ElseIf objRow Is Nothing Then
                    dblPreisProLohnMinute = value
                Else
                    objRow.Item("PreisProLohnMinute") = value
                End If
                PropertyChanged("PreisProLohnMinuteDirekt")
                PropertyChanged("PreisProLohnMinute")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Touches only dblPreisProLohnMinute and does not look at the cache or the row.
    ''' </summary>
    Public Property PreisProLohnMinuteTemp() As Double
        Get
            Return dblPreisProLohnMinute
        End Get
        Set(ByVal value As Double)
            dblPreisProLohnMinute = value
            PropertyChanged("PreisProLohnMinuteTemp", False)
        End Set
    End Property


    ''' <summary>
    ''' Switches between own (Eigen) and external (Fremd) minutes. The minutes of the chosen kind
    ''' are copied into Lohnminuten before the choice itself is stored.
    ''' </summary>
    Public Overridable Property MinutenWahl() As String
#Region "Documentation"
        'Werd für die Wahl zwischen fremd und eigen Stunden verwendet.
        'Erhält den Wert "Eigen" oder "Fremd"

        'Wird der Wert erstmalig gesetzt, hat die Pos. noch kein Recordset mit den Daten und keine Property objRow
#End Region
        Get
            If objRow Is Nothing Then
                Return strMinutenWahl
            Else
                Return objRow.Item("MinutenWahl").ToString
            End If
        End Get
        Set(ByVal value As String)
            ' blnMinutenwahlUpdate stops a nested assignment while minutes are being copied.
            If Not blnMinutenwahlUpdate Then
                If value <> MinutenWahl Then
                    blnMinutenwahlUpdate = True
                    ' Minutes are copied only when the previous choice was already Eigen or Fremd,
                    ' so the first assignment from an empty value only stores the choice.
                    If MinutenWahl = cMinutenWahlEigen OrElse MinutenWahl = cMinutenWahlFremd Then

                        If value = cMinutenWahlEigen Then
                            'Bei Eigen Lohnminuten = Lohnminuteneigen
                            If Lohnminuten <> LohnMinutenEigen Then
                                ' For example, switching from Fremd to Eigen with Lohnminuten 45
                                ' and LohnMinutenEigen 30 sets Lohnminuten to 30. The Direkt
                                ' setter is used so that the own and external values are not
                                ' written back.
                                LohnMinutenDirekt = LohnMinutenEigen
                            End If
                        ElseIf value = cMinutenWahlFremd Then
                            'Bei Fremd Lohnminuten = LohnminutenFremd
                            If Lohnminuten <> LohnMinutenFremd Then
                                LohnMinutenDirekt = LohnMinutenFremd
                            End If
                        End If

                    End If

                    If objRow Is Nothing Then
                        strMinutenWahl = value
                    Else
                        objRow.Item("MinutenWahl") = value
                    End If
                    PropertyChanged("MinutenWahl")
                    blnMinutenwahlUpdate = False
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stores the choice without copying any minutes. Both names are notified so bindings to either
    ''' one update.
    ''' </summary>
    Public Property MinutenWahlDirekt() As String
#Region "Documentation"
        'Bei Import von Daten als Positionsdaten benötigt, um einheitliche Propertychanged-Wertung zu erhalten.
        'und keine unnötigen Notsaverecord-Schreibzugriff zu erhalten.
#End Region
        Get
            Return MinutenWahl
        End Get
        Set(ByVal value As String)
            If MinutenWahl <> value Then
                If objRow Is Nothing Then
                    strMinutenWahl = value
                Else
                    objRow.Item("MinutenWahl") = value

                End If
                PropertyChanged("MinutenWahl")
                PropertyChanged("MinutenWahlDirekt")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Touches only strMinutenWahl.
    ''' </summary>
    Public Property MinutenWahlTemp() As String
#Region "Documentation"
        'Für Datenexport gedacht
#End Region
        Get
            Return strMinutenWahl
        End Get
        Set(ByVal value As String)
            strMinutenWahl = value
            PropertyChanged("MinutenWahlTemp")
        End Set
    End Property

    ''' <summary>
    ''' The getter reads KalkDetails (or the field) for hierarchy levels, otherwise cache, field or
    ''' row. The setter also copies the value into the own or external minutes, fills in missing
    ''' prices and refreshes the price output.
    ''' </summary>
    Public Overrides Property Lohnminuten() As Double
        Get
            If IsHierarchiestufe Then
                'Durchschnitt
                If KalkDetails IsNot Nothing Then
                    Return KalkDetails.LohnMinuten
                Else
                    Return dblLohnminuten
                End If
            Else
                If objKalkDatenCache IsNot Nothing Then
                    Return objKalkDatenCache.Lohnminuten
                ElseIf objRow Is Nothing Then
                    Return dblLohnminuten
                Else
                    Return UtilDouble.NZ(objRow.Item("LohnMinuten"), 0.0)
                End If
            End If
        End Get
        Set(ByVal value As Double)
            'Die Anwahl von "Eigene Minuten" führt dazu, dass der Datenbank-
            'wert  LohnMinuteEigene neu geschrieben werden muss.
            If Not blnLohnMinutenUpdate Then
                ' blnLohnMinutenUpdate keeps the setter from running again from within itself
                ' while the other setters it calls run.
                blnLohnMinutenUpdate = True
                ' Only the kind currently chosen receives the value. With no valid choice, both
                ' own and external minutes are set.
                If MinutenWahl = cMinutenWahlEigen Then
                    ' With choice Eigen and a different value, the LohnMinutenEigen setter already
                    ' stores Lohnminuten through LohnMinutenDirekt, so the store below writes the
                    ' same value a second time.
                    LohnMinutenEigen = value
                ElseIf MinutenWahl = cMinutenWahlFremd Then
                    LohnMinutenFremd = value
                Else
                    LohnMinutenEigen = value
                    LohnMinutenFremd = value
                End If
                'Direkter Speicher, da Lohnminuten speziell mit den eigenen Attributen LohnMinutenEigen 
                'und LohnMinutenFremd gefüllt wird.
                If objKalkDatenCache IsNot Nothing Then
                    objKalkDatenCache.Lohnminuten = value
                ElseIf IsHierarchiestufe OrElse objRow Is Nothing Then
                    dblLohnminuten = value
                Else
                    objRow.Item("LohnMinuten") = value
                End If
                PropertyChanged("LohnMinuten", True, True)
                PropertyChanged("LohnminutenEP", False, False)
                PropertyChanged("LohnEP", False, False)

                ' Non-zero minutes on a position without a price first get default rates, taken
                ' from the surcharge group when one is set and otherwise from the order defaults.
                If value <> 0 Then
                    If PreisProLohnMinute() = 0 Then
                        'Wird gebraucht, um bei leeren Kalkulationen preisliche Sollwerte als Ausgangswert zu bekommen.
                        If Trim(ZuschlagGruppe) <> "" Then
                            AktualisiereLohnDatenÜberZuschlaggruppe()
                        Else
                            AktualisiereLohnDatenÜberAuftragVorgaben()
                        End If
                    End If
                End If

                UpdatePreisAusgabe()

                blnLohnMinutenUpdate = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stores minutes without copying them into the own or external minutes, without filling in
    ''' default rates and without a price refresh.
    ''' </summary>
    Public Overridable Property LohnMinutenDirekt() As Double
#Region "Documentation"
        'Vor allem für Importe
#End Region
        Get
            Return Lohnminuten
        End Get
        Set(ByVal value As Double)
            'Die Anwahl von "Eigene Minuten" führt dazu, dass der Datenbank-
            'wert  LohnMinuteEigene neu geschrieben werden muss.

            If Lohnminuten <> value Then
                If objKalkDatenCache IsNot Nothing Then
                    objKalkDatenCache.Lohnminuten = value
                ElseIf IsHierarchiestufe OrElse objRow Is Nothing Then
                    dblLohnminuten = value
                Else
                    objRow.Item("LohnMinuten") = value
                End If
                ' The second argument is True for ordinary positions and False for hierarchy
                ' levels.
                PropertyChanged("LohnMinuten", Not IsHierarchiestufe)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Touches only dblLohnminuten.
    ''' </summary>
    Public Property LohnminutenTemp() As Double
#Region "Documentation"
        'Für Datenexport gedacht
#End Region
        Get
            Return dblLohnminuten
        End Get
        Set(ByVal value As Double)
            dblLohnminuten = value

            PropertyChanged("LohnminutenTemp")
        End Set
    End Property
#End Region

#Region "Eigene Minuten"
    ''' <summary>
    ''' Unlike Lohnminuten, the field is chosen first for hierarchy levels or positions without a
    ''' row. The cache is read only when a row exists.
    ''' </summary>
    Public Overrides Property LohnMinutenEigen() As Double
        Get
            If IsHierarchiestufe OrElse objRow Is Nothing Then
                Return dblLohnMinutenEigen
            Else
                If objKalkDatenCache IsNot Nothing Then
                    Return objKalkDatenCache.LohnminutenEigen
                Else
                    Return UtilDouble.NZ(objRow.Item("LohnMinutenEigen"), 0.0)
                End If
            End If
        End Get
        Set(ByVal value As Double)
            ' When Eigen is the current choice, the new value is copied into Lohnminuten through
            ' LohnMinutenDirekt, so the Lohnminuten setter's side effects do not run again.
            If Not blnLohnMinutenEigenUpdate Then
                blnLohnMinutenEigenUpdate = True
                If MinutenWahl = cMinutenWahlEigen Then
                    If Lohnminuten <> value Then
                        LohnMinutenDirekt = value
                    End If
                End If
                If IsHierarchiestufe OrElse objRow Is Nothing Then
                    dblLohnMinutenEigen = value
                Else
                    If objKalkDatenCache IsNot Nothing Then
                        objKalkDatenCache.LohnminutenEigen = value
                    Else
                        objRow.Item("LohnMinutenEigen") = value
                    End If
                End If
                PropertyChanged("LohnMinutenEigen", Not IsHierarchiestufe)
                blnLohnMinutenEigenUpdate = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stores own minutes with only a notification, and never copies them into Lohnminuten.
    ''' </summary>
    Public Property LohnMinutenEigenDirekt() As Double
        Get
            Return LohnMinutenEigen
        End Get
        Set(ByVal value As Double)
            If LohnMinutenEigen <> value Then
                If objKalkDatenCache IsNot Nothing Then
                    objKalkDatenCache.LohnminutenEigen = value
                Else
                    If IsHierarchiestufe OrElse objRow Is Nothing Then
                        dblLohnMinutenEigen = value
                    Else
                        objRow.Item("LohnMinutenEigen") = value
                    End If
                End If
                PropertyChanged("LohnMinutenEigen", Not IsHierarchiestufe)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Touches only dblLohnMinutenEigen.
    ''' </summary>
    Public Property LohnMinutenEigenTemp() As Double
        Get
            Return dblLohnMinutenEigen
        End Get
        Set(ByVal value As Double)
            dblLohnMinutenEigen = value

            PropertyChanged("LohnMinutenEigenTemp", False)
        End Set
    End Property
#End Region

#Region "Fremde Minuten"
    ''' <summary>
    ''' Here the cache comes first, before the hierarchy and row checks, which is a different order
    ''' from LohnMinutenEigen.
    ''' </summary>
    Public Overrides Property LohnMinutenFremd() As Double
        Get
            If objKalkDatenCache IsNot Nothing Then
                Return objKalkDatenCache.LohnminutenFremd
            Else
                If IsHierarchiestufe OrElse objRow Is Nothing Then
                    Return dblLohnMinutenFremd
                Else
                    Return UtilDouble.NZ(objRow.Item("LohnMinutenFremd"), 0.0)
                End If
            End If
        End Get
        Set(ByVal value As Double)
            ' Mirrors the LohnMinutenEigen setter for the Fremd choice, with
            ' blnLohnMinutenFremdUpdate as its own guard.
            If Not blnLohnMinutenFremdUpdate Then
                blnLohnMinutenFremdUpdate = True
                If MinutenWahl = cMinutenWahlFremd Then
                    'Die Property Lohnminuten ist bei einer Hierarchiestufe nicht speicherbar
                    'und wird deshalb fälschlicherweise auf null gesetzt
                    If Lohnminuten <> value Then
                        LohnMinutenDirekt = value
                    End If
                End If
                If objKalkDatenCache IsNot Nothing Then
                    objKalkDatenCache.LohnminutenFremd = value
                ElseIf IsHierarchiestufe OrElse objRow Is Nothing Then
                    dblLohnMinutenFremd = value
                Else
                    objRow.Item("LohnMinutenFremd") = value
                End If

                PropertyChanged("LohnMinutenFremd", Not IsHierarchiestufe)
                blnLohnMinutenFremdUpdate = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stores external minutes with only a notification, and never copies them into Lohnminuten.
    ''' </summary>
    Public Property LohnMinutenFremdDirekt() As Double
        Get
            Return LohnMinutenFremd
        End Get
        Set(ByVal value As Double)
            If LohnMinutenFremd <> value Then
                If objKalkDatenCache IsNot Nothing Then
                    objKalkDatenCache.LohnminutenFremd = value
                ElseIf IsHierarchiestufe OrElse objRow Is Nothing Then
                    dblLohnMinutenFremd = value
                Else
                    objRow.Item("LohnMinutenFremd") = value
                End If
                PropertyChanged("LohnMinutenFremd", Not IsHierarchiestufe)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Touches only dblLohnMinutenFremd.
    ''' </summary>
    Public Property LohnMinutenFremdTemp() As Double
        Get
            Return dblLohnMinutenFremd
        End Get
        Set(ByVal value As Double)
            dblLohnMinutenFremd = value

            PropertyChanged("LohnMinutenFremdTemp", False)
        End Set
    End Property

#End Region
#End Region

#Region "Lohnminuten und Materialien"
    ''' <summary>
    ''' The getter multiplies the raw dblLohnminuten field by the current price. The assigned value
    ''' is ignored, and the setter only raises the labour price notifications.
    ''' </summary>
    Public Property LohnminutenEPTemp() As Double
#Region "Documentation"
        'Für Datenexport gedacht
#End Region
        Get
            Return Me.LohnminutenTemp * PreisProLohnMinute
        End Get
        Set(ByVal value As Double)
            PropertyChanged("LohnminutenEP")
            PropertyChanged("LohnEP")
        End Set
    End Property

    ''' <summary>
    ''' The getter gives the labour amount, for example 30 minutes × 0.9 = 27. The setter works
    ''' backwards from an amount to minutes.
    ''' </summary>
    Public Property LohnminutenEP() As Double
        Get
            Return Me.Lohnminuten * PreisProLohnMinute
        End Get
        Set(ByVal value As Double)
            If value <> 0 Then
                ' With no price yet, default rates are loaded first so the division below can use
                ' them.
                If PreisProLohnMinute = 0 Then
                    'Damit die Lohnminuten sofort aufgrund des Preises (für den Sollwert) berechnet werden können.
                    If Trim(ZuschlagGruppe) <> "" Then
                        AktualisiereLohnDatenÜberZuschlaggruppe()
                    Else
                        AktualisiereLohnDatenÜberAuftragVorgaben()
                    End If
                End If
                ' For example, 27 / 0.9 = 30 minutes. LohnMinutenDirekt is used, so the own and
                ' external minutes are not updated.
                LohnMinutenDirekt = value / PreisProLohnMinute
            Else
                LohnMinutenDirekt = 0
            End If
            UpdatePreisAusgabe()
        End Set
    End Property

    ''' <summary>
    ''' True unless the collection is editable, the calculation is not OK, and the row is a Material
    ''' or Verbrauch row with a positive total quantity. In that case the input counts as valid only
    ''' if bit value 2 of KalkManuellNichtOk is clear and the labour amount is positive.
    ''' </summary>
    Public ReadOnly Property LohnminutenEingabeOK() As Boolean
#Region "Documentation"
        'Bestimmt, ob die die Minuteneingabe gültig ist
#End Region
        Get
            If ParentPositionCollection IsNot Nothing AndAlso ParentPositionCollection.AllowEdit Then
                If Not KalkIstOK AndAlso (Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Material OrElse Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Verbrauch) Then
                    ' For example, Menge 5 with Lohnminuten 0 gives False, while Menge 0 and
                    ' MengeAufmass 0 gives True.
                    If Menge + MengeAufmass > 0 Then
                        'Minuteneingabe ist nur erforderlich, wenn Lieferung kommt
                        Return (KalkManuellNichtOk And 2) = 0 AndAlso Lohnminuten * PreisProLohnMinute > 0
                    End If
                End If
            End If
            Return True
        End Get
    End Property
#End Region

#Region "Mengen"
    Public Overridable Property MengeLieferschein() As Double
        Get
            Return dblMengeLieferschein
        End Get
        Set(ByVal value As Double)
            dblMengeLieferschein = value
            PropertyChanged("MengeLieferschein")
        End Set
    End Property

    ''' <summary>
    ''' The notification name is built from the index, for example "EPANTEL3" for Nr 3. That matches
    ''' the EPANTEL1 to EPANTEL6 wrapper properties below, so bindings to them are refreshed.
    ''' </summary>
    Public Overridable Property EPANTEL(ByVal Nr As Byte) As Double
        Get
            Return dblEPANTEL(Nr)
        End Get
        Set(ByVal value As Double)
            dblEPANTEL(Nr) = value
            PropertyChanged("EPANTEL" & Nr)
        End Set
    End Property

    ''' <summary>
    ''' The fixed-number wrappers give bindings a property without parameters for each array slot.
    ''' </summary>
    Public Property EPANTEL1() As Double
        Get
            Return EPANTEL(1)
        End Get
        Set(ByVal value As Double)
            EPANTEL(1) = value
        End Set
    End Property

    Public Property EPANTEL2() As Double
        Get
            Return EPANTEL(2)
        End Get
        Set(ByVal value As Double)
            EPANTEL(2) = value
        End Set
    End Property

    Public Property EPANTEL3() As Double
        Get
            Return EPANTEL(3)
        End Get
        Set(ByVal value As Double)
            EPANTEL(3) = value
        End Set
    End Property

    Public Property EPANTEL4() As Double
        Get
            Return EPANTEL(4)
        End Get
        Set(ByVal value As Double)
            EPANTEL(4) = value
        End Set
    End Property

    Public Property EPANTEL5() As Double
        Get
            Return EPANTEL(5)
        End Get
        Set(ByVal value As Double)
            EPANTEL(5) = value
        End Set
    End Property

    Public Property EPANTEL6() As Double
        Get
            Return EPANTEL(6)
        End Get
        Set(ByVal value As Double)
            EPANTEL(6) = value
        End Set
    End Property

    Public Overridable Property VonLieferschein() As Boolean
        'Für Bestellwesenpositionen gedacht
#Region "Documentation"
        'Bestimmt, ob eine Position von einem Lieferschein kommt und deshalb nicht verändert werden soll.
#End Region
        Get
            Return blnVonLieferschein
        End Get
        Set(ByVal value As Boolean)
            blnVonLieferschein = value
            PropertyChanged("VonLieferschein")
        End Set
    End Property

    ''' <summary>
    ''' Stores and notifies only on a real change.
    ''' </summary>
    Public Overridable Property MengeAufmass() As Double
#Region "Documentation"
        'Die Aufmassmenge wird als Ruhende Menge benötigt.
#End Region
        Get
            Return dblMengeAufmass
        End Get
        Set(ByVal value As Double)
            If MengeAufmass <> value Then
                dblMengeAufmass = value
                PropertyChanged("MengeAufmass", True)
            End If
        End Set
    End Property

    ''' <summary>
    ''' True when the whole position is read-only, when the quantity comes from the measurement
    ''' sheets (Aufmassblätter), or when there is no collection or the collection does not allow
    ''' editing.
    ''' </summary>
    Public ReadOnly Property MengeAufmassReadOnly() As Boolean
#Region "Documentation"
        'Bestimmt, ob im Auftrag neue Aufmassmengen eingegeben werden dürfen.
        'Alternativ kann auch die Menge in der Aufmassliste eingegeben werden.
#End Region
        Get
            If PositionReadOnly Then
                Return True
            Else
                Return VonAufmassBlätter OrElse ParentPositionCollection Is Nothing OrElse Not ParentPositionCollection.AllowEdit
            End If
        End Get
    End Property

    Public Overridable Property VonAufmassBlätter() As Boolean
        'Für Bestellwesenpositionen gedacht
#Region "Documentation"
        'Bestimmt, ob die Menge der Aufmassmenge, die aus den Aufmassblättern ermittelt wurde
        'verändert werden darf: Nicht, wenn BestätigungsPflicht = True
#End Region
        Get
            Return blnVonAufmassBlätter
        End Get
        Set(ByVal value As Boolean)
            blnVonAufmassBlätter = value
            PropertyChanged("VonAufmassBlätter")
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Same pattern as EPANTEL: an array slot per index, with a notification named "KNR" plus the
    ''' index.
    ''' </summary>
    Public Overridable Property KNR(ByVal Nr As Byte) As String
        Get
            Return strKNR(Nr)
        End Get
        Set(ByVal value As String)
            strKNR(Nr) = value
            PropertyChanged("KNR" & Nr)
        End Set
    End Property

#Region "Kurztexte"
#Region "Kurz"
    ''' <summary>
    ''' Kurz1 to Kurz9 forward to the indexed Kurz property, so each fixed name maps to one array
    ''' slot.
    ''' </summary>
    Public Overrides Property Kurz1() As String
        Get
            Return Kurz(1)
        End Get
        Set(ByVal value As String)
            Kurz(1) = value
        End Set
    End Property

    Public Overrides Property Kurz2() As String
        Get
            Return Kurz(2)
        End Get
        Set(ByVal value As String)
            Kurz(2) = value
        End Set
    End Property

    Public Overrides Property Kurz3() As String
        Get
            Return Kurz(3)
        End Get
        Set(ByVal value As String)
            Kurz(3) = value
        End Set
    End Property

    Public Overrides Property Kurz4() As String
        Get
            Return Kurz(4)
        End Get
        Set(ByVal value As String)
            Kurz(4) = value
        End Set
    End Property

    Public Property Kurz5() As String
        Get
            Return Kurz(5)
        End Get
        Set(ByVal value As String)
            Kurz(5) = value
        End Set
    End Property

    Public Property Kurz6() As String
        Get
            Return Kurz(6)
        End Get
        Set(ByVal value As String)
            Kurz(6) = value
        End Set
    End Property

    Public Property Kurz7() As String
        Get
            Return Kurz(7)
        End Get
        Set(ByVal value As String)
            Kurz(7) = value
        End Set
    End Property

    Public Property Kurz8() As String
        Get
            Return Kurz(8)
        End Get
        Set(ByVal value As String)
            Kurz(8) = value
        End Set
    End Property

    Public Property Kurz9() As String
        Get
            Return Kurz(9)
        End Get
        Set(ByVal value As String)
            Kurz(9) = value
        End Set
    End Property

    ''' <summary>
    ''' Short text number 1 of a GesamtKalkulation row always reads as the fixed label, whatever is
    ''' stored. The setter still stores the value.
    ''' </summary>
    Public Overrides Property Kurz(ByVal Nr As Byte) As String
        Get
            If Nr = 1 AndAlso Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.GesamtKalkulation Then
                Return "Gesamtkalkulation"
            Else
                ' An unset slot reads as "" instead of Nothing.
                If strKurz(Nr) Is Nothing Then
                    Return ""
                Else
                    Return strKurz(Nr)
                End If
            End If
        End Get
        Set(ByVal value As String)
            strKurz(Nr) = value
            PropertyChanged("Kurz" & Nr)
        End Set
    End Property
#End Region
    ''' <summary>
    ''' Without a valid row the base class holds the text. Only the row path raises the Langtext
    ''' notification here.
    ''' </summary>
    Public Overrides Property Langtext() As String
        Get
            If Not ValidRow() Then
                Return MyBase.Langtext
            Else
                Return objRow.Item("Langtext").ToString
            End If
        End Get
        Set(ByVal value As String)
            If Not ValidRow() Then
                MyBase.Langtext = value
            Else
                objRow.Item("Langtext") = value
                PropertyChanged("Langtext")
            End If

            ' Both markers are set to 2 on every assignment, the same value the BestellNummer
            ' setter uses to make its cached flag be worked out again. The dependent text-format
            ' names are then notified.
            bytTAVorhanden = 2
            bytTBVorhanden = 2
            PropertyChanged("LangtextIsRTF")
            PropertyChanged("LangtextIsASCII")
            PropertyChanged("TAVorhanden")
            PropertyChanged("TBVorhanden")
        End Set
    End Property

#End Region

End Class
