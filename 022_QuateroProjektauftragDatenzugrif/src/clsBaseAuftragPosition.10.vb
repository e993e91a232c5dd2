' Option Compare Text makes every string comparison here case-insensitive, including the change
' checks in AuftragNr and LfdNummer_Row. Extends the abstract order position with labour-cost
' breakdowns and the flags and links used by sum and surcharge lines. The labour values start from
' the position's price per labour minute, its allowance per hour (AuslösungProStd) and its two
' percentage surcharges. Depending on Zeilentyp and the parent collection's
' StundenlohnKalkulationArt, they either use these own values or the averages in
' ParentPositionCollection.Gesamtkalkulation.MittelwertKalkDetails. Stored properties read and
' write objRow when a valid row exists and private fields otherwise, then raise PropertyChanged.
' Surcharge permissions are packed as bits into ZuschlagAufLohnMatBeides and as decimal digits
' into ZuschlagNormAltEvtlKennung.
Option Compare Text

Imports System.Collections.ObjectModel
Imports Quatero.Artikel.Datenzugriff

Imports Quatero.Basis
Imports Quatero.Basis.Datentypen


Partial Public MustInherit Class clsBaseAuftragPosition
    Inherits Quatero.ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition


    ''' <summary>
    ''' Multiplies the displayed quantity by the minutes per unit and passes the product to
    ''' UtilDouble.SetNachkomma with 1; for example 2.5 × 18 gives 45 before that call.
    ''' </summary>
    Public Overridable Function LohnMinutenGesamt() As Double
        Return UtilDouble.SetNachkomma(Me.AktAnzeigeMenge * Me.Lohnminuten, 1) 'Arbeistwert
    End Function

    ''' <summary>
    ''' Both labour line types and all other types return LohnEKEP in GemeinkostenWieBeiLohnminuten
    ''' mode. Otherwise the labour line types take the collection's average LohnNettoSchnitt, and
    ''' the remaining types compute their own value.
    ''' </summary>
    Public Overridable ReadOnly Property LohnNetto As Double
        Get

            If Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.LOHN_GESAMT _
                                OrElse
                                Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.LOHN_ZIGF_ODER_AW Then

                If ParentPositionCollection.KalkulationOptionen.StundenlohnKalkulationArt = clsProjekauftragKalkulationVorgaben.TypStundenLohnKalkart.GemeinkostenWieBeiLohnminuten Then
                    Return LohnEKEP
                Else
                    Return Me.ParentPositionCollection.Gesamtkalkulation.MittelwertKalkDetails.LohnNettoSchnitt
                End If
            End If
            'Über Lohn Minuten Selbstkosten
            If ParentPositionCollection.KalkulationOptionen.StundenlohnKalkulationArt = clsProjekauftragKalkulationVorgaben.TypStundenLohnKalkart.GemeinkostenWieBeiLohnminuten Then
                Return LohnEKEP
            Else

                ' The net hourly rate is the hourly price less the allowance, divided by 1 plus
                ' both percentages added, not compounded. Example: price 1/min, allowance 0, 50 %
                ' and 20 %, 30 minutes, StundenBetrag 0 gives 60 / 1.7 × 0.5 ≈ 17.65.
                Return StundenBetrag + Lohnminuten / 60 * ((PreisProLohnMinute * 60 - AuslösungProStd) / (1 + LohngebKosten / 100 + Gemeinkosten / 100))
            End If


        End Get
    End Property

    ''' <summary>
    ''' Returns labour cost: net rate plus wage-related costs plus allowance, without the overhead
    ''' share. The line type and the calculation mode decide whether the own minute-based value is
    ''' kept, extended or replaced.
    ''' </summary>
    Public Overridable Property LohnEKEP As Double
        Get

            Dim KostMW As Double
            ' Rebuilds the hourly cost from the net rate: net × (1 + LohngebKosten/100) +
            ' allowance, times hours. With the numbers from LohnNetto: 35.29 × 1.5 = 52.94 per
            ' hour, × 0.5 h ≈ 26.47, and StundenBetrag is then added.
            KostMW = Lohnminuten / 60 * ((PreisProLohnMinute * 60 - AuslösungProStd) / (1 + LohngebKosten / 100 + Gemeinkosten / 100) * (1 + LohngebKosten / 100) + AuslösungProStd)
            KostMW += StundenBetrag

            Dim GeminKosten As Double

            ' For LOHN_GESAMT the line value is added on top of the minute-based cost computed
            ' above.
            If Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.LOHN_GESAMT Then

                If ParentPositionCollection.KalkulationOptionen.StundenlohnKalkulationArt = clsProjekauftragKalkulationVorgaben.TypStundenLohnKalkart.GemeinkostenWieBeiLohnminuten Then
                    ' Removes the overhead share from the gross line value EP × Multi. The
                    ' collection averages enter as 1 + a + b without dividing by 100, unlike the
                    ' position's own percentages. Example: 100, allowance 0, averages 0.2 and 0.5
                    ' give 100 / 1.7 × 0.2 ≈ 11.76, so 88.24 is added.
                    GeminKosten = (EP * Multi - AuslösungProStd) / (1 + Me.ParentPositionCollection.Gesamtkalkulation.MittelwertKalkDetails.GemeinkostenProzentSchnitt + Me.ParentPositionCollection.Gesamtkalkulation.MittelwertKalkDetails.LohnGebKostenProzentSchnitt) * Me.ParentPositionCollection.Gesamtkalkulation.MittelwertKalkDetails.GemeinkostenProzentSchnitt
                    KostMW += EP * Multi - GeminKosten 'Brutto ohne Gemeinkosten
                Else
                    KostMW += Me.ParentPositionCollection.Gesamtkalkulation.MittelwertKalkDetails.LohnEKSchnitt
                End If


            ElseIf Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.LOHN_ZIGF_ODER_AW Then ' bei zigfacher Lohnarbeit auch Gemeinkosten

                If ParentPositionCollection.KalkulationOptionen.StundenlohnKalkulationArt = clsProjekauftragKalkulationVorgaben.TypStundenLohnKalkart.GemeinkostenWieBeiLohnminuten Then
                    GeminKosten = (EP * Multi - AuslösungProAW()) / (1 + Me.ParentPositionCollection.Gesamtkalkulation.MittelwertKalkDetails.GemeinkostenProzentSchnitt + Me.ParentPositionCollection.Gesamtkalkulation.MittelwertKalkDetails.LohnGebKostenProzentSchnitt) * Me.ParentPositionCollection.Gesamtkalkulation.MittelwertKalkDetails.GemeinkostenProzentSchnitt
                    KostMW = EP * Multi - GeminKosten 'Brutto ohne Gemeinkosten
                Else
                    KostMW = Me.ParentPositionCollection.Gesamtkalkulation.MittelwertKalkDetails.LohnEKSchnitt
                    ' The hourly average is scaled to one work value only when the parent is a
                    ' clsPositionCollection with UseArbeitswerte set and a positive
                    ' MinutenProArbeitswert. Example: 48 / 60 × 6 = 4.8. In every other case the
                    ' hourly average stays.
                    Dim vsMan As clsPositionCollection = TryCast(ParentPositionCollection, clsPositionCollection)
                    If vsMan IsNot Nothing AndAlso vsMan.UseArbeitswerte AndAlso vsMan.MinutenProArbeitswert > 0 Then
                        KostMW = KostMW / 60 * vsMan.MinutenProArbeitswert
                    End If

                End If

            Else
                ' For other line types in this mode, the overhead share contained in StundenBetrag
                ' is subtracted. GK stays 0 when there are neither minutes nor a positive
                ' StundenBetrag, and also when a minute price exists but StundenBetrag is not
                ' positive.
                If ParentPositionCollection.KalkulationOptionen.StundenlohnKalkulationArt = clsProjekauftragKalkulationVorgaben.TypStundenLohnKalkart.GemeinkostenWieBeiLohnminuten Then
                    Dim GK As Double = 0
                    If Lohnminuten <> 0 OrElse StundenBetrag > 0 Then
                        If PreisProLohnMinute = 0 Then 'Keine Selbstkosten, Verrechnungssatz
                            ' Without a minute price, the collection averages split StundenBetrag,
                            ' again used as fractions in 1 + a + b.
                            GK = (StundenBetrag - AuslösungProStd) / (1 + Me.ParentPositionCollection.Gesamtkalkulation.MittelwertKalkDetails.GemeinkostenProzentSchnitt + Me.ParentPositionCollection.Gesamtkalkulation.MittelwertKalkDetails.LohnGebKostenProzentSchnitt) * Me.ParentPositionCollection.Gesamtkalkulation.MittelwertKalkDetails.GemeinkostenProzentSchnitt
                        ElseIf StundenBetrag > 0 Then
                            'Immer Stundenbetrag ansetzen

                            GK = (StundenBetrag - Me.AuslösungProStd) / (100 + Me.Gemeinkosten + Me.LohngebKosten) * Me.Gemeinkosten
                        End If
                    End If
                    KostMW -= GK
                Else
                    ' Replaces the StundenBetrag added above with hours × hourly cost. The leading
                    ' −StundenBetrag cancels that earlier addition.
                    If Lohnminuten <> 0 OrElse StundenBetrag > 0 Then

                        If PreisProLohnMinute = 0 Then 'Keine Selbstkosten, Verrechnungssatz
                            ' With no minute price, uses the average minute price and average
                            ' allowance to get the net rate, but adds the position's own
                            ' AuslösungProStd back.
                            KostMW = KostMW + (-StundenBetrag + StundenAnzahl * ((Me.ParentPositionCollection.Gesamtkalkulation.MittelwertKalkDetails.PreisProLohnminuteSchnitt * 60 - Me.ParentPositionCollection.Gesamtkalkulation.MittelwertKalkDetails.AusloeseSchnitt) / (1 + Me.ParentPositionCollection.Gesamtkalkulation.MittelwertKalkDetails.GemeinkostenProzentSchnitt + Me.ParentPositionCollection.Gesamtkalkulation.MittelwertKalkDetails.LohnGebKostenProzentSchnitt) * (1 + Me.ParentPositionCollection.Gesamtkalkulation.MittelwertKalkDetails.LohnGebKostenProzentSchnitt) + AuslösungProStd)) 'Lohn netto
                        Else
                            ' Example: StundenAnzahl 2, price 1/min, 50 % and 20 %, allowance 0
                            ' gives 60 / 170 × 150 ≈ 52.94 per hour, so about 105.88 replaces
                            ' StundenBetrag.
                            KostMW = KostMW + (-Me.StundenBetrag + Me.StundenAnzahl * ((Me.PreisProLohnMinute * 60 - Me.AuslösungProStd) / (100 + Me.LohngebKosten + Me.Gemeinkosten) * (100 + Me.LohngebKosten) + Me.AuslösungProStd))
                        End If
                    End If

                End If

            End If
            Return KostMW

        End Get
        Set(value As Double)

            ' Solves the base hourly-cost formula, net × (1 + L/100) + allowance = value, for
            ' LohngebKosten. Example: price 60/h, overhead 20 %, allowance 0, value 52.94 gives
            ' 100 × (60 − 63.53) / (52.94 − 60) ≈ 50. A zero value leaves LohngebKosten unchanged,
            ' and a value equal to the hourly price makes the divisor zero.
            If value <> 0 Then
                Me.LohngebKosten = 100 * (Me.PreisProLohnMinute * 60 - value * (1 + Me.Gemeinkosten / 100) + Me.AuslösungProStd * Me.Gemeinkosten / 100) / (value - Me.PreisProLohnMinute * 60)
            End If
            ' Raised even when value is 0 and nothing was changed.
            PropertyChanged("LohnEKEP", True)

        End Set
    End Property

    ''' <summary>
    ''' Splits the minute price into its net part: price minus allowance per minute, over 1 plus
    ''' both percentages. Example: (1 − 0) / 1.7 ≈ 0.588. Adding both shares below and allowance /
    ''' 60 reconstructs the price (0.588 + 0.294 + 0.118 = 1).
    ''' </summary>
    Public ReadOnly Property PreisProLohnMin_LohnNetto As Double
        Get
            Return (Me.PreisProLohnMinute - AuslösungProStd / 60) / (1 + Me.LohngebKosten / 100 + Me.Gemeinkosten / 100)
        End Get
    End Property

    Public ReadOnly Property PreisProLohnMin_LohnGebKostenAnteil As Double
        Get
            Return PreisProLohnMin_LohnNetto * (Me.LohngebKosten / 100)
        End Get
    End Property

    Public ReadOnly Property PreisProLohnMin_GemeinKostenAnteil As Double
        Get
            Return Me.PreisProLohnMin_LohnNetto * (Me.Gemeinkosten / 100)
        End Get
    End Property

    Public ReadOnly Property PreisProLohnMin_LohnSelbstkostenAnteil As Double
        Get
            ' Adds AuslösungProStd as it stands, not divided by 60 as in
            ' PreisProLohnMin_LohnNetto.
            Return Me.PreisProLohnMin_LohnNetto * (1 + Me.LohngebKosten / 100) + AuslösungProStd
        End Get
    End Property

    ''' <summary>
    ''' Wage-related cost for the position's hours and minutes. LOHN_GESAMT counts one extra hour
    ''' and falls back to the collection average when it has no positive minutes. Other types use
    ''' hours plus minutes only. The nullable locals are converted back to Double on return.
    ''' </summary>
    Public ReadOnly Property LohnGebKostenAnteil As Double   '1,2,3 .. um von Unterposition abzuleiten

        Get
            'Summe Kosten, im Eknahmefass 1100 prozentuale Vorlage aufteilen
            Dim Gesamt As Double?
            Dim Kosten As Double
            Dim TeilGesamt As Double?

            ' Summe Kosten, im Eknahmefass 1100 prozentuale Vorlage aufteilen
            If Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.LOHN_GESAMT Then
                If Lohnminuten > 0 Then
                    TeilGesamt = 1 + StundenAnzahl
                    Gesamt = TeilGesamt + (Lohnminuten / 60) 'Korrektur GemeinkostenAnteil

                    ' Hourly wage-related cost, for example 60 / 1.7 × 0.5 ≈ 17.65. With
                    ' StundenAnzahl 2 and 30 minutes, LOHN_GESAMT gives 3.5 × 17.65 ≈ 61.76.
                    Kosten = (PreisProLohnMinute * 60 - AuslösungProStd) / (1 + LohngebKosten / 100 + Gemeinkosten / 100) * (LohngebKosten / 100)

                    Gesamt *= Kosten
                    Return Gesamt
                Else
                    Return Me.ParentPositionCollection.Gesamtkalkulation.MittelwertKalkDetails.LohnGebKostenSchnitt
                End If
            Else
                TeilGesamt = StundenAnzahl
                Gesamt = TeilGesamt + (Lohnminuten / 60) 'Korrektur GemeinkostenAnteil

                ' Same example for other line types: (2 + 0.5) × 17.65 ≈ 44.12.
                Kosten = (PreisProLohnMinute * 60 - AuslösungProStd) / (1 + LohngebKosten / 100 + Gemeinkosten / 100) * (LohngebKosten / 100)

                Gesamt *= Kosten
                Return Gesamt
            End If

        End Get
    End Property

    ''' <summary>
    ''' Overhead counterpart of LohnGebKostenAnteil with hourly overhead 60 / 1.7 × 0.2 ≈ 7.06. Both
    ''' LOHN_GESAMT and LOHN_ZIGF_ODER_AW add the extra hour, and no type falls back to a collection
    ''' average.
    ''' </summary>
    Public ReadOnly Property GemeinKostenAnteil As Double   '1,2,3 .. um von Unterposition abzuleiten

        Get
            'Summe Kosten, im Eknahmefass 1100 prozentuale Vorlage aufteilen
            Dim Gesamt As Double?
            Dim Kosten As Double
            Dim TeilGesamt As Double?

            ' Summe Kosten, im Eknahmefass 1100 prozentuale Vorlage aufteilen
            If Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.LOHN_GESAMT Then
                TeilGesamt = 1 + StundenAnzahl
                Gesamt = TeilGesamt + (Lohnminuten / 60) 'Korrektur GemeinkostenAnteil

                Kosten = (PreisProLohnMinute * 60 - AuslösungProStd) / (1 + LohngebKosten / 100 + Gemeinkosten / 100) * (Gemeinkosten / 100)

                Gesamt *= Kosten
                Return Gesamt


            Else
                If Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.LOHN_ZIGF_ODER_AW Then
                    TeilGesamt = 1 + StundenAnzahl
                    Gesamt = TeilGesamt + (Lohnminuten / 60) 'Korrektur GemeinkostenAnteil

                    Kosten = (PreisProLohnMinute * 60 - AuslösungProStd) / (1 + LohngebKosten / 100 + Gemeinkosten / 100) * (Gemeinkosten / 100)
                    Gesamt *= Kosten


                Else
                    TeilGesamt = StundenAnzahl
                    Gesamt = TeilGesamt + (Lohnminuten / 60) 'Korrektur GemeinkostenAnteil

                    Kosten = (PreisProLohnMinute * 60 - AuslösungProStd) / (1 + LohngebKosten / 100 + Gemeinkosten / 100) * (Gemeinkosten / 100)
                    Gesamt *= Kosten


                End If

                Return Gesamt
            End If
        End Get
    End Property

#Region "----------Managementrelevante Porperties-----------"

    Public Overrides Property AuftragNr As String
        Get
            ' The getter reads the row only when ValidRow() holds. The setter writes to the row
            ' whenever objRow exists.
            If Not ValidRow() Then
                Return strAuftragNr
            Else
                Return objRow("AuftragNr")
            End If
        End Get
        Set(ByVal value As String)
            ' Because of Option Compare Text, a change in letter case alone is neither stored nor
            ' notified.
            If AuftragNr <> value Then
                If objRow Is Nothing Then
                    strAuftragNr = value
                Else
                    objRow("AuftragNr") = value
                End If
                PropertyChanged("AuftragNr")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Kept only in the field, never in the row; the notification fires only on a real change.
    ''' </summary>
    Overrides Property AuftragStatus As Integer
        Get
            Return intAuftragStatus
        End Get
        Set(value As Integer)
            If intAuftragStatus = value Then Exit Property
            intAuftragStatus = value
            PropertyChanged("AuftragStatus")
        End Set
    End Property

    ReadOnly Property AuftragStatusFürUnterpos As evrovanProjektauftrag.TypAuftragStatus
        Get
            ' Derived on each read from AuftragStatus through
            ' evrovanProjektauftrag.GetStatusFürUnterpos.
            Return evrovanProjektauftrag.GetStatusFürUnterpos(AuftragStatus)
        End Get
    End Property

    Public Overrides Property SonstKey As String
        Get
            ' Callers never see Nothing; an unset key reads as an empty string.
            If strSonstKey Is Nothing Then
                Return ""
            Else
                Return strSonstKey
            End If
        End Get
        Set(value As String)
            strSonstKey = value
            PropertyChanged("SonstKey")
        End Set
    End Property


    ''' <summary>
    ''' Reads the raw row column; without a valid row it returns an empty string.
    ''' </summary>
    Public Overridable Property LfdNummer_Row As String
        Get
            If Not ValidRow() Then Return ""
            Return objRow("LfdNummer").ToString
        End Get
        Set(ByVal value As String)
            ' Writes are dropped when there is no row or the row is detached, so no field keeps
            ' the value.
            If objRow Is Nothing OrElse objRow.RowState = DataRowState.Detached Then Return
            If value <> objRow("Lfdnummer").ToString Then
                objRow("LfdNummer") = value
                ' After a row change, strLfdNummer is emptied and the notification is raised for
                ' "LfdNummer", not for this property's own name.
                strLfdNummer = ""
                PropertyChanged("LfdNummer", True)
            End If
        End Set
    End Property

    Public Overrides Property LfdZaehler As Integer
        Get
            If Not ValidRow() Then Return intLfdZaehler
            Return objRow("LfdZaehler")
        End Get
        Set(ByVal value As Integer)
            If Not ValidRow() Then
                intLfdZaehler = value
            Else
                objRow("LfdZaehler") = value
            End If
            ' Notifies on every set, even when the value is unchanged.
            PropertyChanged("LfdZaehler")

        End Set
    End Property


    ''' <summary>
    ''' Held only in the field, never written to the row.
    ''' </summary>
    Public Overridable Property ArtikelAuswahl As Int16

        Get
            Return intArtikelAuswahl
        End Get
        Set(value As Int16)
            intArtikelAuswahl = value
            PropertyChanged("ArtikelAuswahl")
        End Set
    End Property


    ''' <summary>
    ''' Built lazily, only for EVENTUAL_SUMME and ZWISCHENSUMME_MAT lines. For other types the
    ''' cached field is returned as it stands. The cache stays until InitEingrenzungsCollections
    ''' clears it.
    ''' </summary>
    Public ReadOnly Property VonPositionCollection As ObservableCollection(Of clsAuftragPosition)
        Get
            If Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.EVENTUAL_SUMME OrElse Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.ZWISCHENSUMME_MAT Then
                If objVonPositionCollection Is Nothing Then
                    objVonPositionCollection = New ObservableCollection(Of clsAuftragPosition)
                    If IsPaketPos() = True Then
                        ' Inside a package, walks backwards through PrevPosition. Inserting at
                        ' index 0 keeps the list in forward order. The walk stops after adding the
                        ' package start or when no previous position remains.
                        Dim P As clsBaseAuftragPosition = CType(PrevPosition, clsBaseAuftragPosition)
                        Do While P IsNot Nothing
                            objVonPositionCollection.Insert(0, CType(P, clsAuftragPosition))
                            If P.IsPaketAnfang Then Exit Do
                            P = CType(P.PrevPosition, clsBaseAuftragPosition)
                        Loop
                    Else
                        ' Outside a package, the first six characters of LfdNummer give the
                        ' position's number. Example: "000005" gives 4, so Item(1) through Item(4)
                        ' are added. A non-numeric prefix gives −1 and adds nothing.
                        Dim objPrevs As Integer = CInt(Val(Left(LfdNummer, 6)) - 1)
                        For L As Integer = 1 To objPrevs
                            objVonPositionCollection.Add(ParentPositionCollection.Item(L))
                        Next
                    End If
                End If
            End If

            Return objVonPositionCollection
        End Get
    End Property

    ''' <summary>
    ''' Filled exactly like VonPositionCollection but cached in its own field, so both lists hold
    ''' the same positions as separate instances.
    ''' </summary>
    Public ReadOnly Property BisPositionCollection As ObservableCollection(Of clsAuftragPosition)
        Get
            If Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.EVENTUAL_SUMME OrElse Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.ZWISCHENSUMME_MAT Then
                If objBisPositionCollection Is Nothing Then
                    objBisPositionCollection = New ObservableCollection(Of clsAuftragPosition)
                    If IsPaketPos() = True Then
                        Dim P As clsBaseAuftragPosition = CType(PrevPosition, clsBaseAuftragPosition)
                        Do While P IsNot Nothing
                            objBisPositionCollection.Insert(0, CType(P, clsAuftragPosition))
                            If P.IsPaketAnfang Then Exit Do
                            P = CType(P.PrevPosition, clsBaseAuftragPosition)
                        Loop
                    Else
                        Dim objPrevs As Integer = CInt(Val(Left(LfdNummer, 6)) - 1)
                        For L As Integer = 1 To objPrevs
                            objBisPositionCollection.Add(ParentPositionCollection.Item(L))
                        Next
                    End If
                End If
            End If

            Return objBisPositionCollection
        End Get
    End Property

    ''' <summary>
    ''' Dropping both caches and notifying lets bound views re-read the lists, which are then
    ''' rebuilt on the next access.
    ''' </summary>
    Public Overridable Sub InitEingrenzungsCollections()
        objBisPositionCollection = Nothing
        objVonPositionCollection = Nothing
        PropertyChanged("VonPositionCollection")
        PropertyChanged("BisPositionCollection")
    End Sub

    '--------------------Manager Eigenschaften, Berechnung []-------------------------------
    Public Overridable Property Rabatt_Erlaubt As Boolean
        Get
            ' Stored inverted: a set bit 3 means discounts are not allowed, so a cleared field
            ' allows discounts, surcharges and cash discounts.
            Return Not UtilInt.GetBit(3, ZuschlagAufLohnMatBeides, 1)
        End Get
        Set(ByVal value As Boolean)
            ZuschlagAufLohnMatBeides = UtilInt.SetBit(3, Not value, ZuschlagAufLohnMatBeides, 1)
            PropertyChanged("Rabatt_Erlaubt")
        End Set
    End Property
    Public Overridable Property Zuschlag_Erlaubt As Boolean
        Get
            Return Not UtilInt.GetBit(4, ZuschlagAufLohnMatBeides, 1)
        End Get
        Set(ByVal value As Boolean)
            ZuschlagAufLohnMatBeides = UtilInt.SetBit(4, Not value, ZuschlagAufLohnMatBeides, 1)
            PropertyChanged("Zuschlag_Erlaubt")
        End Set
    End Property

    Public Overridable Property Skonto_Erlaubt As Boolean
        Get
            Return Not UtilInt.GetBit(5, ZuschlagAufLohnMatBeides, 1)
        End Get
        Set(ByVal value As Boolean)
            ZuschlagAufLohnMatBeides = UtilInt.SetBit(5, Not value, ZuschlagAufLohnMatBeides, 1)
            PropertyChanged("Skonto_Erlaubt")
        End Set
    End Property

    ''' <summary>
    ''' A stored 0 reads as 3 for EVENTUAL_SUMME, ROHSTOFFZUSCHLAG and closing positions, and for
    ''' priced positions with a nonzero ProzentZuAbschlag. The flag setters read through this
    ''' getter, so changing one flag on such a row writes 3 plus that change into the column.
    ''' </summary>
    Public Overridable Property ZuschlagAufLohnMatBeides As Int16
        Get
            If Not ValidRow() Then
                Return intZuschlagAufLohnMatBeides
            Else
                If UtilInt.NZ(objRow("ZuschlagAufLohnMatBeides"), 0) = 0 AndAlso _
                       ((Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.EVENTUAL_SUMME OrElse Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.ROHSTOFFZUSCHLAG) _
                     OrElse IsRechAbschlussPosition) Then
                    Return 3
                ElseIf IsPositionMitPreis() AndAlso UtilInt.NZ(objRow("ZuschlagAufLohnMatBeides"), 0) = 0 AndAlso ProzentZuAbschlag <> 0 Then
                    Return 3
                Else
                    Return UtilInt.NZ(objRow("ZuschlagAufLohnMatBeides"), 0)
                End If
            End If
        End Get
        Set(ByVal value As Int16)
            If Not ValidRow() Then
                intZuschlagAufLohnMatBeides = value
            Else
                objRow("ZuschlagAufLohnMatBeides") = value

            End If
            ' Every change fans out to the derived flags and to KalkDetails so dependent
            ' calculations refresh.
            PropertyChanged("ZuschlagAufLohnMatBeides", True, True)
            PropertyChanged("ZuschlagAufLohn")
            PropertyChanged("ZuschlagAufMaterial")
            PropertyChanged("KalkDetails")

        End Set
    End Property

    Public Property ZuschlagAufLohn As Boolean
        Get
            ' Bit 2 marks surcharges on labour; changing it also notifies
            ' ProzentZuAbschlagAnteilEP.
            Return UtilInt.GetBit(2, ZuschlagAufLohnMatBeides, 1)
        End Get
        Set(ByVal value As Boolean)
            ZuschlagAufLohnMatBeides = UtilInt.SetBit(2, value, ZuschlagAufLohnMatBeides, 1)
            PropertyChanged("ZuschlagAufLohn")
            PropertyChanged("ProzentZuAbschlagAnteilEP", True, True)
        End Set
    End Property

    Public Property ZuschlagAufMaterial As Boolean
        Get
            ' Bit 1 marks surcharges on material, with the same extra notification as
            ' ZuschlagAufLohn.
            Return UtilInt.GetBit(1, ZuschlagAufLohnMatBeides, 1)
        End Get
        Set(ByVal value As Boolean)
            ZuschlagAufLohnMatBeides = UtilInt.SetBit(1, value, ZuschlagAufLohnMatBeides, 1)
            PropertyChanged("ZuschlagAufMaterial")
            PropertyChanged("ProzentZuAbschlagAnteilEP", True, True)
        End Set
    End Property

    Public Property ZuschlagAufLohnUndMaterial As Boolean
        Get
            ' Tests the value bits 3 directly with And instead of going through UtilInt.
            Return (ZuschlagAufLohnMatBeides And 3) = 3
        End Get
        Set(value As Boolean)
            ' Only True has an effect, adding the bits; setting False leaves the field unchanged.
            If value = True Then
                ZuschlagAufLohnMatBeides = ZuschlagAufLohnMatBeides Or 3
            End If
        End Set
    End Property


    ''' <value>100 =Alternativ, 10=Eventual 1=Normal Wert 111 Normal &amp; Alternativ &amp; Wahlweise</value>
    Public Property ZuschlagNormAltEvtlKennung As Int16
        Get
            ' Digits encode the targets: hundreds for alternative, tens for eventual, units for
            ' normal. A stored 0 or a missing value in the row reads as 1, normal only.
            If Not ValidRow() Then
                Return intZuschlagNormAltEvtlKennung
            Else
                If UtilInt.NZ(objRow("ZuschlagNormAltEvtlKennung"), 0) = 0 Then
                    Return 1
                Else
                    Return UtilInt.NZ(objRow("ZuschlagNormAltEvtlKennung"), 1)
                End If
            End If
        End Get
        Set(ByVal value As Int16)
            If Not ValidRow() Then
                intZuschlagNormAltEvtlKennung = value
            Else
                objRow("ZuschlagNormAltEvtlKennung") = value
            End If
            PropertyChanged("ZuschlagNormAltEvtlKennung")
            PropertyChanged("ZuschlagAufNormal")
            PropertyChanged("ZuschlagAufAlternativ")
            PropertyChanged("ZuschlagAufEventual")
        End Set
    End Property

    Public Property ZuschlagAufRohstoffZuschlag As Boolean
        Get
            ' Always reports True, and the setter discards the value.
            Return True
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property

    Public Property ZuschlagAufNormal As Boolean
        Get

            ' True for every code with a units digit of 1: 1, 11, 101 and 111.
            Return (ZuschlagNormAltEvtlKennung = 111 OrElse ZuschlagNormAltEvtlKennung = 1 _
                    OrElse ZuschlagNormAltEvtlKennung = 11) _
                        OrElse (ZuschlagNormAltEvtlKennung = 101)
        End Get
        Set(ByVal value As Boolean)
            If value = ZuschlagAufNormal Then Return
            ' Rebuilds the code from the other two flags plus the new one. Example: 100 with
            ' Normal set becomes 101. Clearing the only flag stores 0, which the row getter then
            ' reads back as 1.
            ZuschlagNormAltEvtlKennung = IIf(ZuschlagAufAlternativ, 100, 0) + IIf(ZuschlagAufEventual, 10, 0) + IIf(value, 1, 0)


        End Set
    End Property

    Public Property ZuschlagAufAlternativ As Boolean
        Get
            ' True for every code with a hundreds digit of 1: 100, 101, 110 and 111.
            Return (ZuschlagNormAltEvtlKennung = 111 OrElse ZuschlagNormAltEvtlKennung = 100 _
                    OrElse ZuschlagNormAltEvtlKennung = 101) _
                        OrElse (ZuschlagNormAltEvtlKennung = 110)

        End Get
        Set(ByVal value As Boolean)
            If value = ZuschlagAufAlternativ Then Return
            ZuschlagNormAltEvtlKennung = IIf(value, 100, 0) + IIf(ZuschlagAufEventual, 10, 0) + IIf(ZuschlagAufNormal, 1, 0)
        End Set
    End Property

    Public Property ZuschlagAufEventual As Boolean
        Get
            ' True for every code with a tens digit of 1: 10, 11, 110 and 111; the setter
            ' recombines the digits like ZuschlagAufNormal.
            Return (ZuschlagNormAltEvtlKennung = 111 OrElse ZuschlagNormAltEvtlKennung = 10 _
                    OrElse ZuschlagNormAltEvtlKennung = 11) _
                    OrElse (ZuschlagNormAltEvtlKennung = 110)

        End Get
        Set(ByVal value As Boolean)
            If value = ZuschlagAufEventual Then Return
            ZuschlagNormAltEvtlKennung = IIf(ZuschlagAufAlternativ, 100, 0) + IIf(value, 10, 0) + IIf(ZuschlagAufNormal, 1, 0)
        End Set
    End Property


    '--- Interne Reaktion auf Veränderte Koppeldaten
    ''' <summary>
    ''' Überträgt Format 'Zuschlag eventual 10% der Summe von 123.45.67 bis 333 EUR und 123,45 USD
    ''' </summary>
    Protected Sub UpdateZuschlagSummeKurztext()
        ' Needs both range counters; either one being 0 leaves Kurz1 untouched, as do missing
        ' positions or other line types.
        If VonLfdZaehler = 0 OrElse BisLfdZaehler = 0 Then Return
        Dim VonPosition As clsBaseAuftragPosition = ParentPositionCollection.Item_LfdZaehler(VonLfdZaehler)
        Dim BisPosition As clsBaseAuftragPosition = ParentPositionCollection.Item_LfdZaehler(BisLfdZaehler)
        ' The currency label comes from the collection's print currency and is passed to both text
        ' formats.
        Dim strWKZ As String = ParentPositionCollection.WaehrungsUmrechnung.GetWKZString(ParentPositionCollection.GetDruckwaehrung())
        If VonPosition IsNot Nothing AndAlso BisPosition IsNot Nothing Then
            If Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.EVENTUAL_SUMME Then
                Kurz1 = Projektauftrag.DruckStandardtexte.Format_ZuschlagText(Menge, VonPosition.OZFormatiert, BisPosition.OZFormatiert, VonPosition.LfdNummer, BisPosition.LfdNummer, strWKZ)
            ElseIf Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.ZWISCHENSUMME_MAT Then
                Kurz1 = Projektauftrag.DruckStandardtexte.Format_Zwischensumme(VonPosition.OZFormatiert, BisPosition.OZFormatiert, VonPosition.LfdNummer, BisPosition.LfdNummer, strWKZ, ZuschlagAufMaterial, ZuschlagAufLohn)

            End If
        End If
    End Sub


    Public Overloads Function HierarchieHöher(ByVal HöherAls As clsBaseAuftragPosition)
        ' Each Hierarchie comparison compares this line type with the other position's Zeilentyp
        ' through evrovanProjektauftrag. The functions lack an As clause and so return Object.
        Return evrovanProjektauftrag.HierarchieHöher(Zeilentyp, HöherAls.Zeilentyp)
    End Function
    Public Overloads Function HierarchieHöherGleich(ByVal HöherAls As clsBaseAuftragPosition)
        Return evrovanProjektauftrag.HierarchieHöherGleich(Zeilentyp, HöherAls.Zeilentyp)
    End Function
    Public Overloads Function HierarchieKleiner(ByVal KleinerAls As clsBaseAuftragPosition)
        Return evrovanProjektauftrag.HierarchieKleiner(Zeilentyp, KleinerAls.Zeilentyp)
    End Function
    Public Function HierarchieKleinerGleich(ByVal KleinerAls As clsBaseAuftragPosition)
        Return evrovanProjektauftrag.HierarchieKleinerGleich(Zeilentyp, KleinerAls.Zeilentyp)
    End Function
    Public Function HierarchieGleich(ByVal Gleich As clsBaseAuftragPosition)
        Return evrovanProjektauftrag.HierarchieGleich(Zeilentyp, Gleich.Zeilentyp)
    End Function

    Public Function ZeilentypKalkulation() As evrovanProjektauftrag.AuftragPositionsarten
        ' Maps closing positions by their internal order number so they calculate like sum lines.
        ' Multiplication, VAT and retention numbers act as EVENTUAL_SUMME, subtotal numbers as
        ' ZWISCHENSUMME_MAT, and any other number as None.
        If IsRechAbschlussPosition Then
            If Projektauftrag.GetInterneBestellnummern.IsBestellNummer_Multiplikation(BestellNummer) OrElse _
                Projektauftrag.GetInterneBestellnummern.IsBestellNummer_MWST(BestellNummer) OrElse Projektauftrag.GetInterneBestellnummern.IsBestellNummer_Sicherheitseinbehalt(BestellNummer) Then
                Return evrovanProjektauftrag.AuftragPositionsarten.EVENTUAL_SUMME
            ElseIf Projektauftrag.GetInterneBestellnummern.IsBestellNummer_Zwischensumme(BestellNummer) Then
                Return evrovanProjektauftrag.AuftragPositionsarten.ZWISCHENSUMME_MAT
            Else
                Return evrovanProjektauftrag.AuftragPositionsarten.None
            End If
        Else
            ' Positions that are not closing positions calculate with their own Zeilentyp.
            Return Zeilentyp
        End If
    End Function

#End Region
End Class
