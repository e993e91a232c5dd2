' Recalculates the cost and price totals of one order position and returns its main calculation
' details. A hierarchy level resets its buckets, then walks the positions that follow it until it
' meets one at the same or a higher level. Each of these is recalculated first if it needs it, and
' its values are added into the main, alternative, eventual, fixed-price and per-VAT buckets.
' Package starts, subtotal lines and material lines go to their own routines. The WirdKalkuliert
' lock, the NeuKalkulieren flag and the collection's KalkulationAbbrechen flag decide whether any
' work runs. In mean mode, values go to MittelwertKalkDetails instead, and
' AddMittelwertKalkDetails passes them up every ancestor.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis
Imports Quatero.Basis.evrovanProjektauftrag

Imports Quatero.ProjektRegieauftrag.Basis

Partial Public MustInherit Class clsBaseAuftragPosition
    Inherits clsBaseProjektRegiePosition

    ''' <summary>
    ''' Always returns KalkDetails, even when nothing was recalculated because of an abort, a clean
    ''' position or an active lock. Callers therefore get the current state, which may be stale.
    ''' </summary>
    Public Overloads Overridable Function PositionKalkulieren(ByVal KalkulationErzwingen As Boolean,
                                        ByVal MittelwertLohnEKBestimmen As Boolean,
                                        ByVal UseTempCopy As Boolean,
                                        ByVal DruckwerteKalkulieren As Boolean,
                                        Optional TeilKalkulation As clsBaseTeilKalkulation = Nothing) As clsKalkulationDetails

        If Not (ParentPositionCollection.KalkulationAbbrechen) Then

            ' The position is skipped unless it is marked dirty or calculation is forced.
            ' WirdKalkuliert stops a second, nested calculation of a position whose calculation is
            ' still running.
            If (NeuKalkulieren OrElse KalkulationErzwingen) AndAlso
               Not (WirdKalkuliert) Then

                If (IsHierarchiestufe) Then

                    ' The walk starts at the position directly below this hierarchy level. Each
                    ' following position is visited until one is not subordinate to this level.
                    Dim AktPos As clsBaseAuftragPosition = NextPosition ' naechst tiefere Position =  Hierarchiebasis

                    ' The lock is set only in the hierarchy branch, before any child is
                    ' recalculated. A child run that leads back to this position then skips it
                    ' instead of recursing without end.
                    WirdKalkuliert = True           ' Sperre setzen
                    ' In mean mode the mean bucket is created when it is missing and otherwise
                    ' re-initialised from the current display quantities. So every run starts from
                    ' a fresh sum.
                    If MittelwertLohnEKBestimmen AndAlso Not (MittelwertKalkDetails IsNot Nothing) _
                        Then
                        MittelwertKalkDetails = New clsKalkulationDetails(0, Me)
                    ElseIf MittelwertLohnEKBestimmen Then
                        MittelwertKalkDetails.Init(AktAnzeigeMengenFeld_Menge, AktAnzeigeMengenFeld_Aufmass, AktAnzeigeMengenFeld_Lieferschein)
                    End If

                    ' All six buckets are re-initialised before summing, so the loop below adds
                    ' from zero and not on top of the last run. Only the main details are passed
                    ' True.
                    clsBaseAuftragPositionCollection.InitKalkDetails(Me, KalkDetails, True)
                    clsBaseAuftragPositionCollection.InitKalkDetails(Me, KalkDetailsAlternativ, False)
                    clsBaseAuftragPositionCollection.InitKalkDetails(Me, KalkDetailsEventual, False)

                    clsBaseAuftragPositionCollection.InitKalkDetails(Me, KalkDetails_Fix, False)
                    clsBaseAuftragPositionCollection.InitKalkDetails(Me, KalkDetailsAlternativ_Fix, False)
                    clsBaseAuftragPositionCollection.InitKalkDetails(Me, KalkDetailsEventual_Fix, False)

                    ' Each per-VAT bucket that already exists is reset. The loop reads the Byte
                    ' MWSTID from the list entry and resets the matching indexed bucket.
                    For Each Kd As clsKalkulationDetails In ListeKalkDetails_NachMWST
                        Dim WertMWSTID As Byte = Kd.MWSTID
                        clsBaseAuftragPositionCollection.InitKalkDetails(Me, KalkDetails_NachMWST(WertMWSTID), False)
                    Next

                    ' The abort flag is checked again for each child, so a cancel during a long
                    ' walk stops at the next position.
                    Do While ((Not AktPos Is Nothing) AndAlso Not (ParentPositionCollection.KalkulationAbbrechen))

                        If AktPos.HierarchieHöherGleich(Me) Then
                            ' Weiteres Verarbeiten oder genGestückpreis ermitteln unterbrechen bei Positionen, 
                            ' welche höher oder gleichwertig sind mit Hierarchiestufe
                            ' oder mit direkt darüberliegender Position 
                            Exit Do
                        End If

                        ' Child positions are recalculated before their values are read, so the
                        ' sums use current child totals. The TeilKalkulation argument is not
                        ' passed on.
                        If (AktPos.NeuKalkulieren OrElse KalkulationErzwingen) Then
                            AktPos.PositionKalkulieren(KalkulationErzwingen, MittelwertLohnEKBestimmen, UseTempCopy, DruckwerteKalkulieren)
                        End If

                        ' A child that is an invoice-closing position is rolled up only into a
                        ' parent that is itself such a position.
                        If Not (AktPos.IsRechAbschlussPosition) OrElse IsRechAbschlussPosition Then
                            ' These blocks make sure that a target bucket exists before anything
                            ' is added to it. A bucket is created, with this position's MWSTID,
                            ' when the child has that attribute or already carries the matching
                            ' details.
                            If AktPos.Alternativ OrElse (Not AktPos.KalkDetailsAlternativ Is Nothing) Then
                                If KalkDetailsAlternativ Is Nothing Then KalkDetailsAlternativ = New clsKalkulationDetails(MWSTID, Me)
                            End If
                            If AktPos.Eventual OrElse (Not AktPos.KalkDetailsEventual Is Nothing) Then
                                If KalkDetailsEventual Is Nothing Then KalkDetailsEventual = New clsKalkulationDetails(MWSTID, Me)
                            End If

                            If AktPos.Fixpreis OrElse Not AktPos.KalkDetails_Fix Is Nothing Then
                                If KalkDetails_Fix Is Nothing Then KalkDetails_Fix = New clsKalkulationDetails(MWSTID, Me)
                            End If
                            If (AktPos.Fixpreis AndAlso AktPos.Alternativ) OrElse
                               Not AktPos.KalkDetailsAlternativ_Fix Is Nothing Then
                                If KalkDetailsAlternativ_Fix Is Nothing Then KalkDetailsAlternativ_Fix = New clsKalkulationDetails(MWSTID, Me)
                            End If
                            If (AktPos.Fixpreis AndAlso AktPos.Eventual) OrElse
                               Not AktPos.KalkDetailsEventual_Fix Is Nothing Then
                                If KalkDetailsEventual_Fix Is Nothing Then KalkDetailsEventual_Fix = New clsKalkulationDetails(MWSTID, Me)
                            End If

                            ' A child that is itself a hierarchy level contributes only when it is
                            ' not ignored and its Pauschal flag equals PauschalPreisKZ9. Otherwise
                            ' it adds nothing and is not refreshed.
                            If (AktPos.IsHierarchiestufe) Then

                                If Not (AktPos.Ignorieren) AndAlso
                                    AktPos.Pauschal = Projektauftrag.PauschalPreisKZ9 Then

                                    ' When this parent is marked without charge, no sums are
                                    ' taken. Inherited values and the child's price output are
                                    ' still updated further below.
                                    If Not OhneBerechnung Then

                                        If MittelwertLohnEKBestimmen Then

                                            ' In mean mode, alternative and eventual sub-levels
                                            ' add nothing. Only charged ones go into the mean, and
                                            ' their KalkDetails are used as they are, without a
                                            ' quantity factor.
                                            If AktPos.Alternativ Then

                                            ElseIf AktPos.Eventual Then

                                            ElseIf Not (AktPos.OhneBerechnung) Then                      ' Ohne Berechnung
                                                AddMittelwertKalkDetails(AktPos.KalkDetails)
                                            End If
                                        Else

                                            ' Without mean mode, a sub-level's KalkDetails go in
                                            ' unscaled. An alternative sub-level goes to the
                                            ' alternative bucket, an eventual one to the eventual
                                            ' bucket, and a normal one to the main bucket. A
                                            ' fixed-price sub-level also goes to the matching
                                            ' fixed bucket.
                                            If AktPos.Alternativ Then

                                                clsKalkulationDetails.WerteUebertragen(KalkDetailsAlternativ, AktPos.KalkDetails, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren)
                                                If AktPos.Fixpreis Then
                                                    clsKalkulationDetails.WerteUebertragen(KalkDetailsAlternativ_Fix, AktPos.KalkDetails, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren)
                                                End If

                                            ElseIf AktPos.Eventual Then

                                                clsKalkulationDetails.WerteUebertragen(KalkDetailsEventual, AktPos.KalkDetails, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren)
                                                If AktPos.Fixpreis Then
                                                    clsKalkulationDetails.WerteUebertragen(KalkDetailsEventual_Fix, AktPos.KalkDetails, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren)
                                                End If

                                            ElseIf Not (AktPos.OhneBerechnung) Then

                                                If (AktPos.Fixpreis) Then
                                                    clsKalkulationDetails.WerteUebertragen(KalkDetails_Fix, AktPos.KalkDetails, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren)
                                                End If

                                                clsKalkulationDetails.WerteUebertragen(KalkDetails, AktPos.KalkDetails, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren)

                                                ' Per-VAT buckets are kept only when several VAT
                                                ' rates are enabled. A missing bucket is created on
                                                ' demand and tagged with its MWSTID. The child's
                                                ' per-VAT values are scaled by its display quantity,
                                                ' so 3 units at 10 add 30.
                                                If clsProjektauftrag.GlobaleVorgaben.MehrereMWSTSaetzeMoeglich Then

                                                    For Each Kd As clsKalkulationDetails In AktPos.ListeKalkDetails_NachMWST
                                                        If KalkDetails_NachMWST(Kd.MWSTID) Is Nothing Then
                                                            KalkDetails_NachMWST(Kd.MWSTID) = CreateKalkDetails()
                                                            KalkDetails_NachMWST(Kd.MWSTID).MWSTID = Kd.MWSTID
                                                        End If
                                                        clsKalkulationDetails.WerteUebertragen(KalkDetails_NachMWST(Kd.MWSTID), AktPos.KalkDetails_NachMWST(Kd.MWSTID) * AktPos.AktAnzeigeMenge, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren)
                                                    Next

                                                End If
                                            End If

                                            ' Any fixed-price sums the sub-level gathered from its
                                            ' own children are carried up unscaled. This also
                                            ' happens when the sub-level itself is alternative or
                                            ' eventual.
                                            If Not (AktPos.OhneBerechnung) Then

                                                If Not AktPos.KalkDetails_Fix Is Nothing Then
                                                    clsKalkulationDetails.WerteUebertragen(KalkDetails_Fix, AktPos.KalkDetails_Fix, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren)
                                                End If

                                                If Not AktPos.KalkDetailsAlternativ_Fix Is Nothing Then
                                                    clsKalkulationDetails.WerteUebertragen(KalkDetailsAlternativ_Fix, AktPos.KalkDetailsAlternativ_Fix, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren)
                                                End If

                                                If Not AktPos.KalkDetailsEventual_Fix Is Nothing Then
                                                    clsKalkulationDetails.WerteUebertragen(KalkDetailsEventual_Fix, AktPos.KalkDetailsEventual_Fix, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren)
                                                End If

                                            End If
                                        End If
                                    Else

                                    End If

                                    ' Inherited calculation values are taken from the child and
                                    ' its price output is refreshed, whether or not this parent is
                                    ' without charge.
                                    VererbteKalkulationswerteÜbernehmen(AktPos)

                                    AktPos.UpdatePreisAusgabe()
                                End If
                            ElseIf (AktPos.PositionsWerteKalkulieren AndAlso Not AktPos.Ignorieren) Then
                                ' A material line adds its KalkDetails without a quantity factor.
                                ' Outside mean mode, a fixed-price material line is also added to
                                ' the fixed bucket.
                                If AktPos.ZeilentypKalkulation = evrovanProjektauftrag.AuftragPositionsarten.Material Then
                                    Quatero.ProjektRegieauftrag.Basis.clsKalkulationDetails.WerteUebertragen(KalkDetails, AktPos.KalkDetails, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren)

                                    If Not MittelwertLohnEKBestimmen AndAlso AktPos.Fixpreis Then
                                        KalkDetails_Fix += AktPos.KalkDetails
                                    End If
                                ElseIf AktPos.ZeilentypKalkulation = evrovanProjektauftrag.AuftragPositionsarten.Abschluss Then ' keine Berechnung
                                    ' nicht dazuaddieren
                                Else

                                    ' In mean mode, ordinary children add their quantity-scaled
                                    ' details to the mean. For example, a unit value of 12.50 at
                                    ' quantity 4 adds 50. The mean is passed on to every ancestor.
                                    If MittelwertLohnEKBestimmen Then

                                        AddMittelwertKalkDetails(AktPos.KalkDetails * AktPos.AktAnzeigeMenge)

                                    Else

                                        ' A package-start child is routed by its attribute.
                                        ' Alternative and eventual packages go only to their own
                                        ' bucket, and a package without charge is neutralised
                                        ' before it is added to the main total.
                                        If AktPos.IsPaketAnfang Then

                                            If AktPos.Alternativ Then

                                                clsKalkulationDetails.WerteUebertragen(KalkDetailsAlternativ, AktPos.KalkDetails * AktPos.AktAnzeigeMenge, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren)

                                            ElseIf AktPos.Eventual Then

                                                clsKalkulationDetails.WerteUebertragen(KalkDetailsEventual, AktPos.KalkDetails * AktPos.AktAnzeigeMenge, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren)

                                            ElseIf AktPos.OhneBerechnung Then    ' Ohne Berechnung

                                                ' The scaled values are adjusted before they are
                                                ' added. Sale amounts, surcharges and discounts
                                                ' become zero, and each markup is set to the negated
                                                ' purchase value. With MaterialEK 80,
                                                ' MaterialAufschlag becomes -80.
                                                Dim kdohneBerechnung As clsKalkulationDetails = AktPos.KalkDetails * AktPos.AktAnzeigeMenge

                                                kdohneBerechnung.Material = 0
                                                kdohneBerechnung.MaterialAufschlag = -kdohneBerechnung.MaterialEK
                                                kdohneBerechnung.MaterialZuschlag = 0
                                                kdohneBerechnung.MaterialAbschlag = 0

                                                kdohneBerechnung.Lohn = 0
                                                kdohneBerechnung.LohnAufschlag = -kdohneBerechnung.LohnEK
                                                kdohneBerechnung.LohnZuschlag = 0
                                                kdohneBerechnung.LohnAbschlag = 0

                                                kdohneBerechnung.Fremd = 0
                                                kdohneBerechnung.FremdAufschlag = -kdohneBerechnung.FremdEK
                                                kdohneBerechnung.FremdZuschlag = 0
                                                kdohneBerechnung.FremdAbschlag = 0

                                                clsKalkulationDetails.WerteUebertragen(KalkDetails, kdohneBerechnung, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren)
                                            Else
                                                ' A charged package adds its scaled totals to the
                                                ' main bucket. Any alternative or eventual sums it
                                                ' carries go to this parent's matching buckets.
                                                clsKalkulationDetails.WerteUebertragen(KalkDetails, AktPos.KalkDetails * AktPos.AktAnzeigeMenge, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren)

                                                If Not AktPos.KalkDetailsAlternativ Is Nothing Then
                                                    clsKalkulationDetails.WerteUebertragen(KalkDetailsAlternativ, AktPos.KalkDetails * AktPos.AktAnzeigeMenge, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren)
                                                End If
                                                If Not AktPos.KalkDetailsEventual Is Nothing Then
                                                    clsKalkulationDetails.WerteUebertragen(KalkDetailsEventual, AktPos.KalkDetails * AktPos.AktAnzeigeMenge, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren)
                                                End If

                                                ' A fixed-price package goes fully into the fixed
                                                ' bucket. Otherwise only its own gathered fixed
                                                ' part, scaled by quantity, is carried up.
                                                If AktPos.Fixpreis Then
                                                    clsKalkulationDetails.WerteUebertragen(KalkDetails_Fix, AktPos.KalkDetails * AktPos.AktAnzeigeMenge, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren)
                                                Else
                                                    If Not AktPos.KalkDetails_Fix Is Nothing Then
                                                        clsKalkulationDetails.WerteUebertragen(KalkDetails_Fix, AktPos.KalkDetails_Fix * AktPos.AktAnzeigeMenge, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren)
                                                    End If
                                                End If

                                                ' The per-VAT roll-up works as for sub-levels:
                                                ' buckets are created on demand and the package's
                                                ' per-VAT details are scaled by its display
                                                ' quantity.
                                                If clsProjektauftrag.GlobaleVorgaben.MehrereMWSTSaetzeMoeglich Then

                                                    For Each Kd As clsKalkulationDetails In AktPos.ListeKalkDetails_NachMWST
                                                        If KalkDetails_NachMWST(Kd.MWSTID) Is Nothing Then
                                                            KalkDetails_NachMWST(Kd.MWSTID) = CreateKalkDetails()
                                                            KalkDetails_NachMWST(Kd.MWSTID).MWSTID = Kd.MWSTID
                                                        End If
                                                        clsKalkulationDetails.WerteUebertragen(KalkDetails_NachMWST(Kd.MWSTID), AktPos.KalkDetails_NachMWST(Kd.MWSTID) * AktPos.AktAnzeigeMenge, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren)
                                                    Next
                                                End If
                                            End If

                                        Else


                                            ' A normal alternative child updates two places, the
                                            ' alternative total and the alternative entry indexed
                                            ' by the child's MWSTID. That entry is created on
                                            ' first use with the child's own VAT id.
                                            If AktPos.Alternativ Then

                                                If KalkDetailsAlternativ(AktPos.MWSTID) Is Nothing Then
                                                    KalkDetailsAlternativ(AktPos.MWSTID) = New clsKalkulationDetails(AktPos.MWSTID, Me)
                                                End If

                                                clsKalkulationDetails.WerteUebertragen(KalkDetailsAlternativ, AktPos.KalkDetails * AktPos.AktAnzeigeMenge, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren)
                                                clsKalkulationDetails.WerteUebertragen(KalkDetailsAlternativ(AktPos.MWSTID), AktPos.KalkDetails * AktPos.AktAnzeigeMenge, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren)

                                            ElseIf AktPos.Eventual Then

                                                ' Eventual children follow the same pattern: the
                                                ' total and the per-MWSTID eventual entry, which is
                                                ' created on first use.
                                                If KalkDetailsEventual(AktPos.MWSTID) Is Nothing Then
                                                    KalkDetailsEventual(AktPos.MWSTID) = New clsKalkulationDetails(AktPos.MWSTID, Me)
                                                End If

                                                clsKalkulationDetails.WerteUebertragen(KalkDetailsEventual, AktPos.KalkDetails * AktPos.AktAnzeigeMenge, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren)
                                                clsKalkulationDetails.WerteUebertragen(KalkDetailsEventual(AktPos.MWSTID), AktPos.KalkDetails * AktPos.AktAnzeigeMenge, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren)

                                            Else

                                                ' A charged normal child goes into the main total,
                                                ' and also into the fixed bucket when it has a fixed
                                                ' price. Amounts are always scaled by display
                                                ' quantity, so 2.5 at 40 adds 100.
                                                clsKalkulationDetails.WerteUebertragen(KalkDetails, AktPos.KalkDetails * AktPos.AktAnzeigeMenge, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren)
                                                If AktPos.Fixpreis Then
                                                    clsKalkulationDetails.WerteUebertragen(KalkDetails_Fix, AktPos.KalkDetails * AktPos.AktAnzeigeMenge, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren)
                                                End If

                                                ' Here the child's per-VAT list is checked for
                                                ' Nothing before the loop, so a child without
                                                ' per-VAT details adds nothing to those buckets.
                                                If clsProjektauftrag.GlobaleVorgaben.MehrereMWSTSaetzeMoeglich AndAlso AktPos.ListeKalkDetails_NachMWST IsNot Nothing Then

                                                    For Each Kd As clsKalkulationDetails In AktPos.ListeKalkDetails_NachMWST
                                                        If KalkDetails_NachMWST(Kd.MWSTID) Is Nothing Then
                                                            KalkDetails_NachMWST(Kd.MWSTID) = CreateKalkDetails()
                                                            KalkDetails_NachMWST(Kd.MWSTID).MWSTID = Kd.MWSTID
                                                        End If
                                                        clsKalkulationDetails.WerteUebertragen(KalkDetails_NachMWST(Kd.MWSTID), AktPos.KalkDetails_NachMWST(Kd.MWSTID) * AktPos.AktAnzeigeMenge, clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren)
                                                    Next
                                                End If

                                            End If

                                            ' Only non-package children take inherited values and
                                            ' refresh their price output in this branch. Package
                                            ' starts skip both.
                                            VererbteKalkulationswerteÜbernehmen(AktPos)

                                            AktPos.UpdatePreisAusgabe()

                                        End If

                                    End If
                                End If
                            End If

                        End If

                        ' The walk moves on with NextPositionFürKalk, not NextPosition, which was
                        ' used only to find the first child.
                        AktPos = AktPos.NextPositionFürKalk

                    Loop
                    ' The lock is released before the notification, so handlers that read values
                    ' during it are not blocked by this level.
                    WirdKalkuliert = False

                    NotifyAllPropertiesChanged()

                ElseIf (IsPaketAnfang) Then
                    ' Package starts are calculated by their own routine, and this walk is not
                    ' used.
                    PaketKalkulieren(MittelwertLohnEKBestimmen, DruckwerteKalkulieren)

                Else      ' Halbschlussposition oder Ermittlung Teilsumme in 
                    ' Subtotal lines compute their intermediate sum only outside mean mode.
                    ' Invoice-closing ones are registered in the collection's
                    ' RechAbschlussPositionen list, which grows by one on each such run.
                    If ZeilentypKalkulation = evrovanProjektauftrag.AuftragPositionsarten.Abschluss Then
                        If Not (MittelwertLohnEKBestimmen) Then
                            Me.ZwischensummeBerechnen()
                        End If
                        If IsRechAbschlussPosition Then
                            ParentPositionCollection.RechAbschlussPositionen.Add(Me)
                        End If
                    ElseIf ZeilentypKalkulation = evrovanProjektauftrag.AuftragPositionsarten.Material Then             ' Berechnungsmaterial
                        ' Material calculation lines are handled the same way as subtotal lines.
                        If Not (MittelwertLohnEKBestimmen) Then
                            Me.ZwischensummeBerechnen()
                        End If
                        If IsRechAbschlussPosition Then
                            ParentPositionCollection.RechAbschlussPositionen.Add(Me)
                        End If
                    Else

                        ' Any other single position is handed to the three-argument overload, with
                        ' itself as the position to calculate.
                        PositionKalkulieren(Me, MittelwertLohnEKBestimmen, DruckwerteKalkulieren)

                    End If

                End If
                ' Both flags are cleared on every path, so the position counts as current and
                ' unlocked until it is marked dirty again.
                NeuKalkulieren = False
                WirdKalkuliert = False ' Sperre lösen

                ' The collection can turn off screen updates during bulk runs. Then no change
                ' notifications are raised here.
                If Not (ParentPositionCollection.NoGesamtKalkScreenUpdate) Then

                    ' Outside mean mode, closing, subtotal, material and machine lines notify all
                    ' their properties and those of their details. Every other case only raises a
                    ' KalkDetails change.
                    If Not MittelwertLohnEKBestimmen AndAlso Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.Inhalt AndAlso (
                        Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.AuftragAbschluss OrElse
                        Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Abschluss OrElse
                        Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Material OrElse
                        Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Maschine _
                    ) Then

                        NotifyAllPropertiesChanged()
                        KalkDetails.NotifyAllPropertiesChanged()
                    Else
                        PropertyChanged("KalkDetails", False)
                    End If
                End If
            End If
        End If
        Return KalkDetails
    End Function

    ''' <summary>
    ''' Adds the given details to this position's mean bucket and then to the mean bucket of every
    ''' ancestor, following ParentPos until it is Nothing. A value added at depth three is therefore
    ''' counted at all three levels.
    ''' </summary>
    Friend Sub AddMittelwertKalkDetails(ByVal MKalkDetails As clsKalkulationDetails)
        MittelwertKalkDetails += MKalkDetails
        Dim ParentPos As clsAuftragPosition = Me.ParentPos
        While (Not (ParentPos Is Nothing))
            ParentPos.MittelwertKalkDetails += MKalkDetails
            ParentPos = ParentPos.ParentPos
        End While
    End Sub

End Class
