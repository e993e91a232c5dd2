' Calculates the cost breakdown of an order position into a clsKalkulationDetails object,
' splitting labour (Lohn), material and third-party (Fremd) amounts into purchase value, mark-up,
' surcharge and discount. If a position's sub-positions are included, each sub-position is
' calculated and its details, multiplied by its quantity, are added into the target and into
' per-VAT buckets. The rounded sums are then reconciled with the position's own prices. Otherwise
' the values are copied from the position itself, with special branches for EUR surcharge lines
' and closing positions. The parameterless instance overloads forward to the fuller overload, and
' the Alternativ/Eventual properties wrap index 0 of the base class's indexed details.
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis
Imports Quatero.ProjektRegieauftrag.Basis
Imports System.Data.SqlClient
Imports Quatero.Basis.evrovanProjektauftrag

Partial Public MustInherit Class clsBaseAuftragPosition
    Inherits clsBaseProjektRegiePosition

#Region "Kalkulation"
    ''' <summary>
    ''' Writes into SaveInKalkDetails rather than returning a value. WirdKalkuliert is True for the
    ''' whole run, and any exception is swallowed and reported to the parent collection.
    ''' NeuKalkulieren and WirdKalkuliert are reset afterwards in every case, including after a
    ''' failure.
    ''' </summary>
    Public Overloads Shared Sub PositionKalkulieren(ByVal KalkPos As clsBaseAuftragPosition, ByRef SaveInKalkDetails As clsKalkulationDetails, ByVal MittelwertLohnEKBestimmen As Boolean, ByVal DruckwerteKalkulieren As Boolean, Optional ByVal UPosKalkUnterdrücken As Boolean = False, Optional ByVal TeilKalkulation As clsBaseTeilKalkulation = Nothing)
        ' AuftragPos is Nothing when KalkPos is another subclass of clsBaseAuftragPosition, and in
        ' that case the sub-position branch below is never taken.
        Dim AuftragPos As clsAuftragPosition = TryCast(KalkPos, clsAuftragPosition)
        Try
            KalkPos.WirdKalkuliert = True
            With SaveInKalkDetails
                ' Resets the target using the current display quantity fields, so that the
                ' additions below start from a fresh state instead of piling onto a previous run.
                .Init(KalkPos.AktAnzeigeMengenFeld_Menge, KalkPos.AktAnzeigeMengenFeld_Aufmass, KalkPos.AktAnzeigeMengenFeld_Lieferschein)
                If KalkPos.ListeKalkDetails_NachMWST IsNot Nothing Then
                    For Each KalkDetailsMWST As clsKalkulationDetails In KalkPos.ListeKalkDetails_NachMWST
                        ' Re-initialises every existing per-VAT bucket before the sub-position
                        ' loop adds into it again. Without this step, repeated calculations would
                        ' keep adding to old totals.
                        clsBaseAuftragPositionCollection.InitKalkDetails(AuftragPos, AuftragPos.KalkDetails_NachMWST(KalkDetailsMWST.MWSTID), False)
                    Next
                End If

                ' The position is calculated only if its Pauschal flag matches the order's
                ' PauschalPreisKZ9 and it has a price. An unbilled position is skipped unless the
                ' order settings include such positions or it starts a package, and an ignored
                ' position is skipped unless it starts a package. Closing positions always pass.
                ' For example, Pauschal True with PauschalPreisKZ9 False skips the position unless
                ' it is a closing position, and the details then keep only what Init set.
                If Not (KalkPos.Pauschal <> KalkPos.Projektauftrag.PauschalPreisKZ9 OrElse (KalkPos.OhneBerechnung AndAlso Not KalkPos.Projektauftrag.ProjektRegieVorgaben.AUFTR_PosOhneBerechnungMitKalkulieren AndAlso Not KalkPos.IsPaketAnfang) OrElse KalkPos.IsPositionOhnePreis() OrElse (KalkPos.Ignorieren AndAlso Not KalkPos.IsPaketAnfang)) OrElse KalkPos.IsRechAbschlussPosition Then
                    ' Sub-positions are summed only if the cast succeeded, summing is not
                    ' suppressed, the collection option or forcing flag is set, print values are
                    ' not being calculated, and at least one sub-position exists.
                    If AuftragPos IsNot Nothing AndAlso Not UPosKalkUnterdrücken AndAlso (KalkPos.ParentPositionCollection.KalkulationOptionen.UnterpositionenKalkulieren OrElse KalkPos.ParentPositionCollection.UPosKalk_Erzwingen) AndAlso (KalkPos.HatUnterPos AndAlso Not DruckwerteKalkulieren) AndAlso AuftragPos.Unterpositionen.Count() > 0 Then
                        ' In average-labour mode only the labour of each sub-position is
                        ' calculated. The per-VAT buckets are not filled in this path, so they
                        ' keep their re-initialised values.
                        If MittelwertLohnEKBestimmen Then
                            For Each UPos As clsUnterposition In AuftragPos.Unterpositionen.Items
                                PositionLohnKalkulieren(UPos, UPos.KalkDetails, DruckwerteKalkulieren)
                                ' The sub-position's details are multiplied by its display
                                ' quantity before being added, so a sub-position with LohnEK 10
                                ' and quantity 3 contributes 30.
                                clsKalkulationDetails.WerteUebertragen(SaveInKalkDetails, CType(UPos.KalkDetails, clsKalkulationDetails) * UPos.AktAnzeigeMenge, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren, True, False)
                            Next
                        Else
                            For Each UPos As clsUnterposition In AuftragPos.Unterpositionen.Items
                                ' Runs the full calculation for each sub-position before its
                                ' details are read in the next line.
                                PositionKalkulieren(UPos, False, DruckwerteKalkulieren, Nothing)
                                clsKalkulationDetails.WerteUebertragen(SaveInKalkDetails, CType(UPos.KalkDetails, clsKalkulationDetails) * UPos.AktAnzeigeMenge, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren, True, False)
                                ' Per-VAT buckets are created on demand, keyed by the
                                ' sub-position's MWSTID. Sub-positions that share a VAT ID
                                ' therefore add into the same bucket.
                                If KalkPos.KalkDetails_NachMWST(UPos.MWSTID) Is Nothing Then
                                    KalkPos.KalkDetails_NachMWST(UPos.MWSTID) = KalkPos.CreateKalkDetails()
                                    KalkPos.KalkDetails_NachMWST(UPos.MWSTID).MWSTID = UPos.MWSTID
                                End If
                                ' Adds the same quantity-scaled values into the VAT bucket, so
                                ' that the buckets together mirror the sub-position share of the
                                ' main totals.
                                Global.Quatero.ProjektRegieauftrag.Basis.clsKalkulationDetails.WerteUebertragen(KalkPos.KalkDetails_NachMWST(UPos.MWSTID), CType(UPos.KalkDetails, clsKalkulationDetails) * UPos.AktAnzeigeMenge, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren, True, False, True, True, True)
                            Next
                        End If

                        ' Before reconciliation, the labour and third-party mark-ups are held at 4
                        ' decimals and the material mark-up at 2.
                        .LohnAufschlag = evrovanProjektauftrag.SetNachkomma(.LohnAufschlag, 4)
                        .MaterialAufschlag = evrovanProjektauftrag.SetNachkomma(.MaterialAufschlag, 2)
                        .FremdAufschlag = evrovanProjektauftrag.SetNachkomma(.FremdAufschlag, 4)

                        ' HatUnterPos is already True inside this branch, so this test only checks
                        ' whether the UnterpositionenKalkulieren option is off, which means
                        ' summing was triggered by UPosKalk_Erzwingen. In that case each group is
                        ' reconciled against the position's own prices; otherwise all three groups
                        ' together are reconciled against DruckEP.
                        If Not KalkPos.HatUnterPos OrElse Not KalkPos.ParentPositionCollection.KalkulationOptionen.UnterpositionenKalkulieren Then
                            If KalkPos.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_StundenLohn Then
                                ' For hourly-wage lines the labour target is EP×Multi rounded to 2
                                ' places, raised by the percentage only if ZuschlagAufLohn is set,
                                ' and rounded again. For example, EP 40 with Multi 1.5 and 10 %
                                ' gives 60 × 1.1 = 66.
                                clsRundung.RundungsdifferenzAusgleichen(clsRundung.TypRundungsvariante.ErstRundenDannSummieren, UtilDouble.SetNachkomma(UtilDouble.SetNachkomma(KalkPos.EP * KalkPos.Multi, 2) * (1 + IIf(KalkPos.ZuschlagAufLohn, KalkPos.ProzentZuAbschlag / 100, 0)), 2), 2, SaveInKalkDetails.LohnEK, .LohnAufschlag, .LohnZuschlag, .LohnAbschlag)
                            Else
                                clsRundung.RundungsdifferenzAusgleichen(clsRundung.TypRundungsvariante.ErstRundenDannSummieren, KalkPos.LohnEP, 2, SaveInKalkDetails.LohnEK, .LohnAufschlag, .LohnZuschlag, .LohnAbschlag)
                            End If
                            ' Material and third-party amounts are reconciled together against a
                            ' single combined unit price.
                            clsRundung.RundungsdifferenzAusgleichen(clsRundung.TypRundungsvariante.ErstRundenDannSummieren, KalkPos.MaterialFremdEP(), 2, SaveInKalkDetails.MaterialEK, .MaterialAufschlag, .MaterialZuschlag, .MaterialAbschlag, SaveInKalkDetails.FremdEK, .FremdAufschlag, .FremdZuschlag, .FremdAbschlag)
                        Else
                            If Not KalkPos.OhneBerechnung Then
                                ' Unbilled positions skip reconciliation, so their summed
                                ' sub-position values stay unadjusted.
                                clsRundung.RundungsdifferenzAusgleichen(clsRundung.TypRundungsvariante.ErstRundenDannSummieren, KalkPos.DruckEP, 2, SaveInKalkDetails.MaterialEK, .MaterialAufschlag, .MaterialZuschlag, .MaterialAbschlag, SaveInKalkDetails.LohnEK, .LohnAufschlag, .LohnZuschlag, .LohnAbschlag, SaveInKalkDetails.FremdEK, .FremdAufschlag, .FremdZuschlag, .FremdAbschlag)
                            End If
                        End If

                        ' Each group total is the sum of its four parts, rounded to 2 places, and
                        ' is calculated after reconciliation so that it reflects the adjusted
                        ' parts.
                        SaveInKalkDetails.Lohn = evrovanProjektauftrag.SetNachkomma(.LohnEK + .LohnAufschlag + .LohnZuschlag + .LohnAbschlag, 2)
                        SaveInKalkDetails.Material = evrovanProjektauftrag.SetNachkomma(.MaterialEK + .MaterialAufschlag + .MaterialZuschlag + .MaterialAbschlag, 2)
                        SaveInKalkDetails.Fremd = evrovanProjektauftrag.SetNachkomma(.FremdEK + .FremdAufschlag + .FremdZuschlag + .FremdAbschlag, 2)
                        SaveInKalkDetails.ArbeitswerteMinuten = .ArbeitswerteMinuten
                        SaveInKalkDetails.ArbeitswerteAnzahl = .ArbeitswerteAnzahl

                        ' Per-VAT totals are built in the same way as the main totals.
                        For Each KalkDetailsMWST As clsKalkulationDetails In KalkPos.ListeKalkDetails_NachMWST
                            KalkDetailsMWST.Lohn = evrovanProjektauftrag.SetNachkomma(KalkDetailsMWST.LohnEK + KalkDetailsMWST.LohnAufschlag + KalkDetailsMWST.LohnZuschlag + KalkDetailsMWST.LohnAbschlag, 2)
                            KalkDetailsMWST.Material = evrovanProjektauftrag.SetNachkomma(KalkDetailsMWST.MaterialEK + KalkDetailsMWST.MaterialAufschlag + KalkDetailsMWST.MaterialZuschlag + KalkDetailsMWST.MaterialAbschlag, 2)
                            KalkDetailsMWST.Fremd = evrovanProjektauftrag.SetNachkomma(KalkDetailsMWST.FremdEK + KalkDetailsMWST.FremdAufschlag + KalkDetailsMWST.FremdZuschlag + KalkDetailsMWST.FremdAbschlag, 2)
                        Next
                    Else
                        ' A EUR surcharge line carries no breakdown. Its EP is stored as a
                        ' discount if GP is negative and as a surcharge otherwise, and an unbilled
                        ' line contributes nothing.
                        If KalkPos.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_EUR_Zuschlag Then
                            If Not KalkPos.OhneBerechnung Then
                                If KalkPos.GP < 0 Then
                                    .EURAbschlag = KalkPos.EP
                                Else
                                    .EURZuschlag = KalkPos.EP
                                End If
                            End If
                        Else
                            ' Labour is calculated for every remaining position, closing positions
                            ' included, before the mode check below.
                            PositionLohnKalkulieren(KalkPos, SaveInKalkDetails, DruckwerteKalkulieren)
                            If Not MittelwertLohnEKBestimmen Then
                                If KalkPos.IsRechAbschlussPosition Then
                                    ' Closing positions are registered in the collection's list
                                    ' only once, even though calculation can run repeatedly.
                                    If Not KalkPos.ParentPositionCollection.RechAbschlussPositionen.Contains(KalkPos) Then
                                        KalkPos.ParentPositionCollection.RechAbschlussPositionen.Add(KalkPos)
                                    End If
                                    ' The kind of closing position is chosen from its internal
                                    ' order number. Multiplication, subtotal and VAT lines
                                    ' recompute their subtotal, addition lines store DruckEP as a
                                    ' EUR surcharge or discount by the sign of GP, and
                                    ' security-retention lines change nothing.
                                    If KalkPos.Projektauftrag.GetInterneBestellnummern().IsBestellNummer_Multiplikation(KalkPos.BestellNummer) Then
                                        KalkPos.ZwischensummeBerechnen()
                                    ElseIf KalkPos.Projektauftrag.GetInterneBestellnummern().IsBestellNummer_Zwischensumme(KalkPos.BestellNummer) Then
                                        KalkPos.ZwischensummeBerechnen()
                                    ElseIf KalkPos.Projektauftrag.GetInterneBestellnummern().IsBestellNummer_Addition(KalkPos.BestellNummer) Then
                                        If KalkPos.GP < 0 Then
                                            .EURAbschlag = KalkPos.DruckEP
                                        Else
                                            .EURZuschlag = KalkPos.DruckEP
                                        End If
                                    ElseIf KalkPos.Projektauftrag.GetInterneBestellnummern().IsBestellNummer_Sicherheitseinbehalt(KalkPos.BestellNummer) Then
                                    ElseIf KalkPos.Projektauftrag.GetInterneBestellnummern().IsBestellNummer_MWST(KalkPos.BestellNummer) Then
                                        KalkPos.ZwischensummeBerechnen()
                                    End If
                                End If

                                If Not KalkPos.IsRechAbschlussPosition Then
                                    ' Raw-material surcharges and DEL quotations are applied only
                                    ' if the collection option asks for them.
                                    If KalkPos.ParentPositionCollection.KalkulationOptionen.MaterialEKRohstoffZuschlaegeKalkulieren Then
                                        .MaterialRohstoffZuschlaege = KalkPos.MaterialRohstoffZuschlag
                                        .MaterialRohstoffBeschaffungskosten = KalkPos.MaterialRohstoffBeschaffungskosten
                                        KalkPos.DELNotierungenKalkulieren(SaveInKalkDetails)
                                    End If

                                    ' In print mode the amounts are converted by
                                    ' GetDruckwaehrungsbetrag; otherwise the position's values are
                                    ' taken as they are.
                                    If KalkPos.ParentPositionCollection.DruckwerteKalkulieren Then
                                        .MaterialEK = KalkPos.ParentPositionCollection.GetDruckwaehrungsbetrag(KalkPos.MaterialEK)
                                        ' For an unbilled position that does not start a package,
                                        ' the mark-up is set to the negative purchase value, so
                                        ' that the two cancel. For example, EK 12 gives mark-up
                                        ' −12 and a net of 0.
                                        If KalkPos.OhneBerechnung AndAlso Not KalkPos.IsPaketAnfang Then
                                            .MaterialAufschlag = -.MaterialEK
                                        Else
                                            .MaterialAufschlag = KalkPos.ParentPositionCollection.GetDruckwaehrungsbetrag(KalkPos.MaterialAufschlagEP)
                                        End If
                                    Else
                                        .MaterialEK = KalkPos.MaterialEK
                                        If KalkPos.OhneBerechnung AndAlso Not KalkPos.IsPaketAnfang Then
                                            .MaterialAufschlag = -.MaterialEK
                                        Else
                                            .MaterialAufschlag = KalkPos.MaterialAufschlagEP
                                        End If
                                    End If

                                    If Not KalkPos.OhneBerechnung OrElse KalkPos.IsPaketAnfang Then
                                        ' The sign of ProzentZuAbschlag decides whether the share
                                        ' goes into the discount or the surcharge fields. At
                                        ' exactly 0, neither set is written.
                                        If KalkPos.ProzentZuAbschlag < 0 Then
                                            .MaterialAbschlag = KalkPos.MaterialZuAbschlagAnteilEP
                                            .MaterialAbschlagEK = KalkPos.MaterialEKZuAbschlagAnteilEP()
                                            .LohnAbschlag = KalkPos.LohnZuAbschlagAnteilEP()
                                            .LohnAbschlagEK = KalkPos.LohnEKZuAbschlagAnteilEP()
                                            .FremdAbschlag = KalkPos.FremdZuAbschlagAnteilEP
                                            .FremdAbschlagEK = KalkPos.FremdEKZuAbschlagAnteilEP()
                                        ElseIf KalkPos.ProzentZuAbschlag > 0 Then
                                            .MaterialZuschlag = KalkPos.MaterialZuAbschlagAnteilEP
                                            .MaterialZuschlagEK = KalkPos.MaterialEKZuAbschlagAnteilEP()
                                            .LohnZuschlag = KalkPos.LohnZuAbschlagAnteilEP()
                                            .LohnZuschlagEK = KalkPos.LohnEKZuAbschlagAnteilEP()
                                            .FremdZuschlag = KalkPos.FremdZuAbschlagAnteilEP
                                            .FremdZuschlagEK = KalkPos.FremdEKZuAbschlagAnteilEP()
                                        End If
                                        .Material = KalkPos.MaterialEP
                                        If KalkPos.ParentPositionCollection.DruckwerteKalkulieren Then
                                            ' In print mode any gap between Material and its four
                                            ' parts is folded into the mark-up. For example,
                                            ' Material 100, EK 60, mark-up 30, surcharge 9.99 and
                                            ' discount 0 raise the mark-up to 30.01.
                                            .MaterialAufschlag = .MaterialAufschlag + (.Material - .MaterialEK - .MaterialAufschlag - .MaterialZuschlag - .MaterialAbschlag)
                                        End If
                                    End If

                                    .LohnNetto = KalkPos.LohnNetto
                                    If KalkPos.ParentPositionCollection.DruckwerteKalkulieren Then
                                        .LohnEK = KalkPos.ParentPositionCollection.GetDruckwaehrungsbetrag(KalkPos.LohnEKEP)
                                        If KalkPos.OhneBerechnung AndAlso Not KalkPos.IsPaketAnfang Then
                                            .LohnAufschlag = -.LohnEK
                                        Else
                                            ' In print mode the labour mark-up absorbs the
                                            ' remainder, so EK, mark-up, surcharge and discount
                                            ' add up to the position's LohnEP.
                                            .LohnAufschlag = KalkPos.LohnAufschlag + (KalkPos.LohnEP - .LohnEK - KalkPos.LohnAufschlag - .LohnZuschlag - .LohnAbschlag)
                                        End If
                                    Else
                                        .LohnEK = KalkPos.LohnEKEP
                                        If KalkPos.OhneBerechnung AndAlso Not KalkPos.IsPaketAnfang Then
                                            .LohnAufschlag = -.LohnEK
                                        Else
                                            .LohnAufschlag = KalkPos.LohnAufschlag
                                        End If
                                    End If

                                    ' Unbilled positions outside a package keep whatever Lohn,
                                    ' Fremd and third-party mark-up values were already in the
                                    ' target.
                                    If Not KalkPos.OhneBerechnung OrElse KalkPos.IsPaketAnfang Then
                                        .Lohn = KalkPos.LohnEP
                                        .FremdAufschlag = KalkPos.FremdAufschlagEP
                                        .Fremd = KalkPos.FremdEP
                                    End If

                                    .LohnGemeinKosten = KalkPos.GemeinKostenAnteil
                                    .LohngebKostenEUR = KalkPos.LohnGebKostenAnteil
                                    .LohnStunden = KalkPos.StundenAnzahl.Value
                                    .LohnStundenPreis = KalkPos.StundenBetrag
                                    ' An hourly-wage line counts as one hour and adds its LohnEP
                                    ' to the hourly price. An Arbeitswert line adds the
                                    ' collection's minutes per value and counts one value.
                                    If KalkPos.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_StundenLohn Then
                                        .LohnStunden += 1
                                        .LohnStundenPreis += KalkPos.LohnEP
                                    ElseIf KalkPos.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Arbeitswert Then
                                        .ArbeitswerteMinuten += KalkPos.ParentPositionCollection.MinutenProArbeitswert
                                        .ArbeitswerteAnzahl += 1
                                    End If
                                    .FremdEK = KalkPos.FremdEK
                                End If
                            End If
                        End If
                    End If
                End If
                ' The change notification for EP is raised even when the position was skipped by
                ' the condition above.
                KalkPos.PropertyChanged("EP")
            End With
        Catch ex As Exception
            ' Errors are not rethrown. The parent collection is flagged to abort its calculation
            ' run instead.
            KalkPos.ParentPositionCollection.SetKalkulationAbbrechen(True)
        End Try
        ' These flags are reset after the Try block, so they are cleared whether or not the
        ' calculation failed.
        KalkPos.NeuKalkulieren = False
        KalkPos.WirdKalkuliert = False
    End Sub

    ''' <summary>
    ''' Forwards to the five-argument overload, placing MittelwertLohnEKBestimmen second and passing
    ''' True first and False or Nothing for the rest.
    ''' </summary>
    Public Overridable Overloads Function PositionKalkulieren(ByVal MittelwertLohnEKBestimmen As Boolean) As clsKalkulationDetails
        Return Me.PositionKalkulieren(True, MittelwertLohnEKBestimmen, False, False, Nothing)
    End Function

    Public Overloads Overrides Function PositionKalkulieren() As Global.Quatero.ProjektRegieauftrag.Basis.clsKalkulationDetails
        ' Same as the overload above, with average-labour mode turned off.
        Return Me.PositionKalkulieren(True, False, False, False, Nothing)
    End Function

    ''' <summary>
    ''' Adds objH's alternative and eventual details into this position's own. A target object is
    ''' created with (0, Me) on first use, and a missing source leaves the target untouched.
    ''' </summary>
    Private Sub VererbteKalkulationswerteÜbernehmen(ByVal objH As clsBaseAuftragPosition)
        If objH.KalkDetailsAlternativ IsNot Nothing Then
            If KalkDetailsAlternativ Is Nothing Then KalkDetailsAlternativ = New clsKalkulationDetails(0, Me)
            clsKalkulationDetails.WerteUebertragen(KalkDetailsAlternativ, objH.KalkDetailsAlternativ, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren, True, False, True, True, True)
        End If
        If objH.KalkDetailsEventual IsNot Nothing Then
            If KalkDetailsEventual Is Nothing Then KalkDetailsEventual = New clsKalkulationDetails(0, Me)
            clsKalkulationDetails.WerteUebertragen(KalkDetailsEventual, objH.KalkDetailsEventual, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren, True, False, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Parameterless access to index 0 of the base class's indexed KalkDetailsAlternativ.
    ''' VererbteKalkulationswerteÜbernehmen reads and writes through it.
    ''' </summary>
    Public Overloads Property KalkDetailsAlternativ() As clsKalkulationDetails
        Get
            Return MyBase.KalkDetailsAlternativ(0)
        End Get
        Set(ByVal value As clsKalkulationDetails)
            MyBase.KalkDetailsAlternativ(0) = value
        End Set
    End Property

    ''' <summary>
    ''' Parameterless access to index 0 of the base class's indexed KalkDetailsEventual, used in the
    ''' same way as the alternative details.
    ''' </summary>
    Public Overloads Property KalkDetailsEventual() As clsKalkulationDetails
        Get
            Return MyBase.KalkDetailsEventual(0)
        End Get
        Set(ByVal value As clsKalkulationDetails)
            MyBase.KalkDetailsEventual(0) = value
        End Set
    End Property
#End Region
End Class
