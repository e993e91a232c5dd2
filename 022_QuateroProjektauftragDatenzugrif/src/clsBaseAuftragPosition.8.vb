' Calculates order positions that form a package, along with the unit-price helpers and
' total-price properties those calculations use. PaketKalkulieren runs on the position that starts
' a package. It walks the following positions up to the package end and prices each one. Surcharge
' rows go through ZuschlagInPaketBerechnen, which adds up the priced positions in the surcharge's
' range. All results are summed into the start position's KalkDetails, its per-VAT buckets and its
' eventual/alternative buckets. In the mean-value mode it only collects quantity-weighted values
' in MittelwertKalkDetails. WirdKalkuliert blocks re-entry while a package is running, and the
' parent collection's KalkulationAbbrechen can stop any walk.
Option Compare Text

Imports Quatero.Basis.Datentypen
Imports Quatero.ProjektRegieauftrag.Basis
Imports AuftragPositionsarten = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten
Imports TypKalkWerteUebertragenModus = Quatero.ProjektRegieauftrag.Basis.clsKalkulationDetails.TypKalkWerteUebertragenModus


Partial Public MustInherit Class clsBaseAuftragPosition
        Inherits clsBaseProjektRegiePosition

#Region "Kalkulieren"

    Public Overrides Function PaketKalkulieren(ByVal MittelwertLohnEKBestimmen As Boolean, ByVal DruckwerteKalkulieren As Boolean) As ProjektRegieauftrag.Basis.clsKalkulationDetails

        ' Only a package start that is not already being calculated does any work; every other
        ' position returns Nothing, which lets callers tell "not a package" apart from an empty
        ' result.
        If IsPaketAnfang AndAlso Not WirdKalkuliert Then
            Dim objPos As clsAuftragPosition = NextPosition
            ' A package start with no following position returns its current KalkDetails unchanged
            ' and leaves WirdKalkuliert untouched.
            If objPos Is Nothing Then
                Return KalkDetails
            Else
                ' WirdKalkuliert is set before any position is calculated, so calls that come back
                ' to this start while the package runs drop into the Nothing branch.
                Me.WirdKalkuliert = True
                Me.NeuKalkulieren = False
                If MittelwertLohnEKBestimmen Then
                    ' In mean-value mode the totals are reset using the current quantity fields,
                    ' and a fresh accumulator is created before anything is added to it.
                    KalkDetails.Init(AktAnzeigeMengenFeld_Menge, AktAnzeigeMengenFeld_Aufmass, AktAnzeigeMengenFeld_Lieferschein)
                    MittelwertKalkDetails = CreateKalkDetails()
                End If
                PositionKalkulieren(Me, MittelwertLohnEKBestimmen, DruckwerteKalkulieren) 'PosKalkulieren', da ansonsten Aufruf UpcastMethode und endlose Rekursion
                If MittelwertLohnEKBestimmen Then
                    ' Adds the first following position's details, multiplied by its displayed
                    ' quantity, into the mean-value accumulator.
                    clsKalkulationDetails.WerteUebertragen(CType(MittelwertKalkDetails, clsKalkulationDetails), CType(objPos.KalkDetails, clsKalkulationDetails) * CType(objPos, clsBaseAuftragPosition).AktAnzeigeMenge, TypKalkWerteUebertragenModus.Addieren)
                Else
                    ' The start position's own values are calculated into a separate fresh object,
                    ' so they can be copied and summed on their own.
                    KalkDetailsPaketAnfangPos = CreateKalkDetails()
                    PositionKalkulieren(Me, KalkDetailsPaketAnfangPos, MittelwertLohnEKBestimmen, DruckwerteKalkulieren)
                    If Me.HatUnterPos Then
                        'Werte aufsummieren
                    Else
                        ' Without sub-positions, a per-VAT bucket is created on demand for the
                        ' first following position's VAT id, and another for the start's own VAT
                        ' id. Each new bucket is tagged with its id.
                        If KalkDetails_NachMWST(CType(objPos, clsBaseAuftragPosition).MWSTID) Is Nothing Then
                            KalkDetails_NachMWST(CType(objPos, clsBaseAuftragPosition).MWSTID) = CreateKalkDetails()
                            KalkDetails_NachMWST(CType(objPos, clsBaseAuftragPosition).MWSTID).MWSTID = CType(objPos, clsBaseAuftragPosition).MWSTID
                        End If
                        If KalkDetails_NachMWST(MWSTID) Is Nothing Then
                            KalkDetails_NachMWST(MWSTID) = CreateKalkDetails()
                            KalkDetails_NachMWST(MWSTID).MWSTID = MWSTID
                        End If
                        ' Only the start's own values go into its VAT bucket here; the following
                        ' positions add theirs inside the loop.
                        ProjektRegieauftrag.Basis.clsKalkulationDetails.WerteUebertragen(KalkDetails_NachMWST(MWSTID), KalkDetailsPaketAnfangPos, TypKalkWerteUebertragenModus.Addieren)
                    End If
                    ' GleichSetzen overwrites the package totals with the start's own values, so
                    ' the loop sums on top of them and not on top of results from a previous run.
                    ProjektRegieauftrag.Basis.clsKalkulationDetails.WerteUebertragen(KalkDetails, KalkDetailsPaketAnfangPos, TypKalkWerteUebertragenModus.GleichSetzen)
                End If

                Me.WirdKalkuliert = True

                ' Walks the positions after the start. The walk stops when the parent collection
                ' asks to cancel, when the chain ends, or after the package-end position has been
                ' processed.
                While Not objPos Is Nothing AndAlso Not objPos.KalkulationAbbrechen()


                    'Die kalulierenden Positionen aufsummieren (hier kann ich sein, weil eine Anfangsposition da ist)
                    If CType(objPos, clsBaseAuftragPosition).IsPositionMitPreis() Then
                        ' Surcharge rows are priced from the positions before them in the package.
                        ' In mean-value mode they are skipped completely.
                        If objPos.Zeilentyp = AuftragPositionsarten.Z_Zuschlag Then
                            If MittelwertLohnEKBestimmen Then
                                'Für Zuschläge noch nichts berechnen
                            Else
                                ZuschlagInPaketBerechnen(objPos, Me)
                                If Not (CType(objPos, clsBaseAuftragPosition)).Alternativ AndAlso Not (CType(objPos, clsBaseAuftragPosition)).Eventual AndAlso Not (CType(objPos, clsBaseAuftragPosition)).Ignorieren Then
                                    ' An alternative, eventual or ignored surcharge is still
                                    ' calculated, but it adds nothing to the package totals.
                                    clsKalkulationDetails.WerteUebertragen(CType(KalkDetails, clsKalkulationDetails), CType(objPos.KalkDetails, clsKalkulationDetails), TypKalkWerteUebertragenModus.Addieren)
                                End If
                                VererbteKalkulationswerteÜbernehmen(Me)
                            End If
                        Else
                            ' Every other priced position is calculated on its own first, so its
                            ' KalkDetails hold per-unit values that are then scaled by its
                            ' quantity.
                            PositionKalkulieren(objPos, MittelwertLohnEKBestimmen, DruckwerteKalkulieren) 'PosKalkulieren, da ansonsten Aufruf UpcastMethode
                            'Aufsummieren
                            If MittelwertLohnEKBestimmen Then
                                If Not (CType(objPos, clsBaseAuftragPosition)).Alternativ AndAlso Not (CType(objPos, clsBaseAuftragPosition)).Eventual AndAlso Not (CType(objPos, clsBaseAuftragPosition)).Ignorieren Then
                                    ' Lohn_1 rows are left out of the mean-value sum even when
                                    ' they are normal positions.
                                    If objPos.Zeilentyp <> AuftragPositionsarten.Lohn_1 Then
                                        clsKalkulationDetails.WerteUebertragen(CType(MittelwertKalkDetails, clsKalkulationDetails), CType(objPos.KalkDetails, clsKalkulationDetails) * CType(objPos, clsBaseAuftragPosition).AktAnzeigeMenge, TypKalkWerteUebertragenModus.Addieren, True, False)
                                    End If
                                End If
                            Else
                                If Not (CType(objPos, clsBaseAuftragPosition)).Alternativ AndAlso Not (CType(objPos, clsBaseAuftragPosition)).Eventual AndAlso Not (CType(objPos, clsBaseAuftragPosition)).Ignorieren Then
                                    ' Adds unit values times quantity to the package totals; for
                                    ' example, Material 2.50 with quantity 10 adds 25 to
                                    ' KalkDetails.Material.
                                    ProjektRegieauftrag.Basis.clsKalkulationDetails.WerteUebertragen(KalkDetails, CType(objPos.KalkDetails, clsKalkulationDetails) * CType(objPos, clsBaseAuftragPosition).AktAnzeigeMenge, TypKalkWerteUebertragenModus.Addieren)
                                End If

                                ' Eventual and alternative buckets are created only on first use,
                                ' so they stay Nothing for a package whose positions never provide
                                ' such values.
                                If Not objPos.KalkDetailsEventual Is Nothing Then
                                    If KalkDetailsEventual Is Nothing Then KalkDetailsEventual = CreateKalkDetails()
                                    clsKalkulationDetails.WerteUebertragen(KalkDetailsEventual, objPos.KalkDetailsEventual * CType(objPos, clsBaseAuftragPosition).AktAnzeigeMenge, TypKalkWerteUebertragenModus.Addieren, True, False)
                                End If
                                If Not objPos.KalkDetailsAlternativ Is Nothing Then
                                    If KalkDetailsAlternativ Is Nothing Then KalkDetailsAlternativ = CreateKalkDetails()
                                    clsKalkulationDetails.WerteUebertragen(KalkDetailsAlternativ, objPos.KalkDetailsAlternativ * CType(objPos, clsBaseAuftragPosition).AktAnzeigeMenge, TypKalkWerteUebertragenModus.Addieren, True, False)
                                End If


                                ' Per-VAT sums are kept only when the global settings allow
                                ' several VAT rates.
                                If clsProjektauftrag.GlobaleVorgaben.MehrereMWSTSaetzeMoeglich Then
                                    If objPos.HatUnterPos Then
                                        ' A position with sub-positions passes on each of its own
                                        ' VAT buckets, scaled by its quantity. A simple position
                                        ' adds its whole KalkDetails to the bucket for its VAT id.
                                        For Each objKalkUnterPos As clsKalkulationDetails In objPos.ListeKalkDetails_NachMWST
                                            If KalkDetails_NachMWST(objKalkUnterPos.MWSTID) Is Nothing Then
                                                KalkDetails_NachMWST(objKalkUnterPos.MWSTID) = CreateKalkDetails()
                                                KalkDetails_NachMWST(objKalkUnterPos.MWSTID).MWSTID = objKalkUnterPos.MWSTID
                                            End If
                                            ProjektRegieauftrag.Basis.clsKalkulationDetails.WerteUebertragen(KalkDetails_NachMWST(objKalkUnterPos.MWSTID), CType(objPos.KalkDetails_NachMWST(objKalkUnterPos.MWSTID), clsKalkulationDetails) * CType(objPos, clsBaseAuftragPosition).AktAnzeigeMenge, TypKalkWerteUebertragenModus.Addieren)
                                        Next
                                    Else
                                        If KalkDetails_NachMWST(CType(objPos, clsBaseAuftragPosition).MWSTID) Is Nothing Then
                                            KalkDetails_NachMWST(CType(objPos, clsBaseAuftragPosition).MWSTID) = CreateKalkDetails()
                                            KalkDetails_NachMWST(CType(objPos, clsBaseAuftragPosition).MWSTID).MWSTID = CType(objPos, clsBaseAuftragPosition).MWSTID
                                        End If
                                        ProjektRegieauftrag.Basis.clsKalkulationDetails.WerteUebertragen(KalkDetails_NachMWST(CType(objPos, clsBaseAuftragPosition).MWSTID), CType(objPos.KalkDetails, clsKalkulationDetails) * CType(objPos, clsBaseAuftragPosition).AktAnzeigeMenge, TypKalkWerteUebertragenModus.Addieren)
                                    End If
                                End If
                            End If
                        End If
                        ' Reset after each priced position, so the package counts as up to date
                        ' once at least one position was summed.
                        Me.NeuKalkulieren = False
                    End If
                    ' The package end is checked after the position has been processed, so the end
                    ' position itself is always included.
                    If CType(objPos, clsBaseAuftragPosition).IsPaketEnde Then
                        Exit While
                    Else
                        objPos = objPos.NextPosition
                    End If

                End While


                If Not MittelwertLohnEKBestimmen Then

                    ' The package unit price is the sum of the three cost groups; for example,
                    ' Material 40, Lohn 25 and Fremd 5 give PaketEP 70.
                    PaketEP = KalkDetails.Material + KalkDetails.Lohn + KalkDetails.Fremd
                    ' The editable package prices are written only when a parent collection exists
                    ' and allows editing. Fremd is grouped with material in PaketPreisMat.
                    If Not ParentPositionCollection Is Nothing AndAlso ParentPositionCollection.AllowEdit Then

                        PaketPreis = PaketEP
                        PaketPreisMat = KalkDetails.Material + KalkDetails.Fremd
                        PaketPreisLohn = KalkDetails.Lohn
                    End If

                    NeuKalkulieren = False

                    ' A second walk from the start itself up to the package end raises change
                    ' notifications for every member, because each member's package values depend
                    ' on the totals just computed.
                    objPos = CType(Me, clsAuftragPosition)
                    While Not objPos Is Nothing AndAlso Not objPos.KalkulationAbbrechen()
                        CType(objPos, Quatero.Basis.Datentypen.clsBasePosition).PropertyChanged("PaketEP") 'Auftragsbestätigung im Paket ist der Notify sonst egal
                        CType(objPos, Quatero.Basis.Datentypen.clsBasePosition).PropertyChanged("PaketGP") 'Auftragsbestätigung im Paket ist der Notify sonst egal
                        If CType(objPos, clsBaseAuftragPosition).IsPaketEnde Then
                            Exit While
                        Else
                            objPos = objPos.NextPosition
                        End If
                    End While
                End If
                ' Cleared here so the next call can calculate the package again.
                WirdKalkuliert = False
                Return KalkDetails
            End If
        Else
            Return Nothing
        End If
    End Function


    ''' <summary>
    ''' Runs the subtotal calculation for this position and then PositionPrüfen, in that order.
    ''' </summary>
    Public Overridable Sub ZwischensummeBerechnen()
        ZwischensummeBerechnen(Me)

        PositionPrüfen()
    End Sub


    ''' <summary>
    ''' EP wird  nicht vergütert (Rohstoffzzuschlag, Steuern), nur Anteile vergütern
    ''' </summary>
    ''' <param name="objZuschlagPos"></param>
    ''' <remarks>
    ''' Änderungen diese Methode dürfen sich nicht auf ein laufendes Paket auswirken!!!!
    ''' </remarks>
    Friend Shared Sub ZuschlagInPaketBerechnen(ByVal objZuschlagPos As clsAuftragPosition, ByVal PaketAnfangPos As clsAuftragPosition)
        ' Walking starts right after the package start. The start's own unit prices, not
        ' multiplied by its quantity, are the initial sums.
        Dim objPos As clsAuftragPosition
        objPos = PaketAnfangPos.NextPosition
        Dim AnfangPreisMat As Double = PaketAnfangPos.MaterialEP
        Dim AnfangPreisLohn As Double = CType(PaketAnfangPos, clsBaseAuftragPosition).LohnEP
        Dim AnfangPreisFremd As Double = CType(PaketAnfangPos, clsBaseAuftragPosition).FremdEP

        Dim AnfangPreisMatEK As Double = PaketAnfangPos.MaterialEK
        Dim AnfangPreisLohnEK As Double = PaketAnfangPos.LohnEKEP
        Dim AnfangPreisFremdEK As Double = PaketAnfangPos.FremdEK

        'Neuberechnung der Basispositionen von Zuschlägen (egal ob NetPro, Transfer...)
        'Oder auch Zwischensummenbildung als Basis für Folgeberechnungen

        If Not objZuschlagPos.VonPosition Is Nothing Then
            ' When the surcharge range begins after the package start, the walk begins at
            ' VonPosition instead and every seed is zero, so the start's own price is left out.
            If PaketAnfangPos.LfdNummer < objZuschlagPos.VonLfdNr Then
                objPos = objZuschlagPos.VonPosition
                AnfangPreisMat = 0D
                AnfangPreisLohn = 0D
                AnfangPreisFremd = 0

                AnfangPreisMatEK = 0D
                AnfangPreisLohnEK = 0D
                AnfangPreisFremdEK = 0
            End If
        End If

        ' The walk stops at the surcharge row itself or at the end of the chain. It also stops
        ' past BisLfdNr, unless the position's counter equals BisLfdZaehler.
        While Not objPos Is Nothing AndAlso Not objPos.Equals(objZuschlagPos) AndAlso (objPos.LfdNummer <= objZuschlagPos.BisLfdNr OrElse objPos.LfdZaehler = objZuschlagPos.BisLfdZaehler)
            ' Positions marked OhneBerechnung are skipped completely but still advance the walk.
            If Not CType(objPos, clsBaseAuftragPosition).OhneBerechnung Then
                ' A priced position counts only if its kind matches the surcharge's flags:
                ' alternative positions need ZuschlagAufAlternativ, eventual ones need
                ' ZuschlagAufEventual, and normal ones need ZuschlagAufNormal.
                If CType(objPos, clsBaseAuftragPosition).IsPositionMitPreis() _
                            AndAlso ((objZuschlagPos.ZuschlagAufAlternativ AndAlso (CType(objPos, clsBaseAuftragPosition)).Alternativ) _
                                  OrElse (objZuschlagPos.ZuschlagAufEventual AndAlso (CType(objPos, clsBaseAuftragPosition)).Eventual) _
                                  OrElse ((objZuschlagPos.ZuschlagAufNormal AndAlso (Not (CType(objPos, clsBaseAuftragPosition)).Alternativ AndAlso Not (CType(objPos, clsBaseAuftragPosition)).Eventual)))) Then
                    ' A stale position is recalculated first, so its unit prices are current
                    ' before they are read.
                    If objPos.NeuKalkulieren Then
                        CType(objPos, clsBaseAuftragPosition).PositionKalkulieren()
                    End If
                    ' Material and Fremd amounts are rounded to 2 decimals per line before they
                    ' are summed, while labour and the EK sums are not; for example, 1.234 × 3 =
                    ' 3.702 adds 3.70.
                    AnfangPreisMat = AnfangPreisMat + evrovanProjektauftrag.SetNachkomma(objPos.MaterialEP * (CType(objPos, clsBaseAuftragPosition).AktAnzeigeMenge), 2)
                    AnfangPreisFremd = AnfangPreisFremd + evrovanProjektauftrag.SetNachkomma(CType(objPos, clsBaseAuftragPosition).FremdEP * (CType(objPos, clsBaseAuftragPosition).AktAnzeigeMenge), 2)
                    AnfangPreisLohn = AnfangPreisLohn + CType(objPos, clsBaseAuftragPosition).LohnEP * CType(objPos, clsBaseAuftragPosition).AktAnzeigeMenge
                    'Summe
                    AnfangPreisMatEK = AnfangPreisMatEK + objPos.MaterialEK * CType(objPos, clsBaseAuftragPosition).AktAnzeigeMenge
                    AnfangPreisFremdEK = AnfangPreisFremdEK + objPos.FremdEK * CType(objPos, clsBaseAuftragPosition).AktAnzeigeMenge
                    AnfangPreisLohnEK = AnfangPreisLohnEK + objPos.LohnEKEP * CType(objPos, clsBaseAuftragPosition).AktAnzeigeMenge
                    objZuschlagPos.NeuKalkulieren = False
                End If
            End If

            ' BisLfdZaehler closes the range inclusively: the matching position is summed, and
            ' then the walk ends.
            If objPos.LfdZaehler = objZuschlagPos.BisLfdZaehler Then
                Exit While
            Else
                objPos = objPos.NextPosition
            End If
        End While

        ' The surcharge's quantity is read as a percentage; for example, quantity 5 on a base of
        ' 200 gives 200 × 0.05 = 10.
        Dim multiplikator As Double = CType(objZuschlagPos, clsBaseAuftragPosition).AktAnzeigeMenge / 100
        Dim SummeZusa As Double = 0
        ' Zuschlag_ohne_Berechnung rows take the base sums in full instead of a percentage.
        If objZuschlagPos.Zeilentyp = AuftragPositionsarten.Zuschlag_ohne_Berechnung Then
            multiplikator = 1
        End If
        ' The material flag covers Fremd as well as material. The labour flag adds labour on top,
        ' and this combined base is what the rounding equalisation checks against.
        If objZuschlagPos.ZuschlagAufMaterial = True Then
            SummeZusa = AnfangPreisFremd + AnfangPreisMat
        End If
        If objZuschlagPos.ZuschlagAufLohn = True Then
            SummeZusa = SummeZusa + AnfangPreisLohn
        End If

        Dim SummeNachRunden As Double
        With objZuschlagPos.KalkDetails
            ' A negative quantity is a discount: the Abschlag fields are filled. For example,
            ' quantity −3 on a material base of 100 gives −3.
            If CType(objZuschlagPos, clsBaseAuftragPosition).AktAnzeigeMenge < 0 Then
                If objZuschlagPos.ZuschlagAufMaterial = True Then
                    .FremdAbschlag = evrovanProjektauftrag.SetNachkomma(AnfangPreisFremd * multiplikator, 2)
                    .FremdAbschlagEK = evrovanProjektauftrag.SetNachkomma(AnfangPreisFremdEK * multiplikator, 2)
                    .Fremd = evrovanProjektauftrag.SetNachkomma(AnfangPreisFremd * multiplikator, 2)

                    .MaterialAbschlag = evrovanProjektauftrag.SetNachkomma(AnfangPreisMat * multiplikator, 2)
                    .MaterialAbschlagEK = evrovanProjektauftrag.SetNachkomma(AnfangPreisMatEK * multiplikator, 2)
                    .Material = evrovanProjektauftrag.SetNachkomma(AnfangPreisMat * multiplikator, 2)

                End If
                If objZuschlagPos.ZuschlagAufLohn = True Then
                    .LohnAbschlag = evrovanProjektauftrag.SetNachkomma(AnfangPreisLohn * multiplikator, 2)
                    .LohnAbschlagEK = evrovanProjektauftrag.SetNachkomma(AnfangPreisLohnEK * multiplikator, 2)
                    .Lohn = evrovanProjektauftrag.SetNachkomma(AnfangPreisLohn * multiplikator, 2)
                End If
                'Rundungsdifferenz ausgleichen
                clsRundung.RundungsdifferenzAusgleichen(clsRundung.TypRundungsvariante.ErstSummierenDannRunden, evrovanProjektauftrag.SetNachkomma(SummeZusa * multiplikator, 2), 2, _
                                                        .MaterialAbschlag, _
                                                        .LohnAbschlag, _
                                                        .FremdAbschlag)

            Else
                ' A positive or zero quantity fills the Zuschlag fields. The plain Material, Fremd
                ' and Lohn fields get the same rounded amounts in both branches.
                If objZuschlagPos.ZuschlagAufMaterial = True Then
                    .FremdZuschlag = evrovanProjektauftrag.SetNachkomma(AnfangPreisFremd * multiplikator, 2)
                    .FremdZuschlagEK = evrovanProjektauftrag.SetNachkomma(AnfangPreisFremdEK * multiplikator, 2)
                    .Fremd = evrovanProjektauftrag.SetNachkomma(AnfangPreisFremd * multiplikator, 2)

                    .MaterialZuschlag = evrovanProjektauftrag.SetNachkomma(AnfangPreisMat * multiplikator, 2)
                    .MaterialZuschlagEK = evrovanProjektauftrag.SetNachkomma(AnfangPreisMatEK * multiplikator, 2)
                    .Material = evrovanProjektauftrag.SetNachkomma(AnfangPreisMat * multiplikator, 2)
                End If
                If objZuschlagPos.ZuschlagAufLohn = True Then
                    If objPos.Zeilentyp = AuftragPositionsarten.Z_Zuschlag Then
                        .LohnZuschlag = evrovanProjektauftrag.SetNachkomma(AnfangPreisLohn * multiplikator, 2)
                        .LohnZuschlagEK = evrovanProjektauftrag.SetNachkomma(AnfangPreisLohnEK * multiplikator, 2)
                        .Lohn = evrovanProjektauftrag.SetNachkomma(AnfangPreisLohn * multiplikator, 2)
                    Else
                        .LohnZuschlag = evrovanProjektauftrag.SetNachkomma(AnfangPreisLohn * multiplikator, 2)
                        .LohnZuschlagEK = evrovanProjektauftrag.SetNachkomma(AnfangPreisLohnEK * multiplikator, 2)
                        .Lohn = evrovanProjektauftrag.SetNachkomma(AnfangPreisLohn * multiplikator, 2)
                    End If
                End If
                'Rundungsdifferenz ausgleichen
                clsRundung.RundungsdifferenzAusgleichen(clsRundung.TypRundungsvariante.ErstSummierenDannRunden, evrovanProjektauftrag.SetNachkomma(SummeZusa * multiplikator, 2), 2, _
                                                       .MaterialZuschlag, _
                                                       .LohnZuschlag, _
                                                       .FremdZuschlag)
            End If
        End With
        ' The plain cost fields are rounded to 2 decimals once more after the rounding
        ' equalisation has run.
        With objZuschlagPos.KalkDetails
            .Material = evrovanProjektauftrag.SetNachkomma(.Material, 2)
            .Lohn = evrovanProjektauftrag.SetNachkomma(.Lohn, 2)
            .Fremd = evrovanProjektauftrag.SetNachkomma(.Fremd, 2)
        End With

        SummeNachRunden = evrovanProjektauftrag.SetNachkomma(objZuschlagPos.KalkDetails.Summe, 2)
        ' EP is the sum of the Zuschlag parts divided by the quantity; for example, parts
        ' totalling 10 with quantity 5 give EP 2. A zero quantity gives EP 0 instead of a division
        ' by zero.
        If Not CType(objZuschlagPos, clsBaseAuftragPosition).AktAnzeigeMenge = 0 Then
            objZuschlagPos.EP = (objZuschlagPos.KalkDetails.LohnZuschlag + objZuschlagPos.KalkDetails.MaterialZuschlag + objZuschlagPos.KalkDetails.FremdZuschlag) / CType(objZuschlagPos, clsBaseAuftragPosition).AktAnzeigeMenge
        Else
            objZuschlagPos.EP = 0
        End If
        objZuschlagPos.NeuKalkulieren = False
    End Sub

    'Basierend auf clsAP
    Protected Function KalkulationAbbrechen() As Boolean
        ' Without a parent collection the function ends without a Return, so it yields False and
        ' walks are never cancelled.
        If Not ParentPositionCollection Is Nothing Then
            Return ParentPositionCollection.KalkulationAbbrechen
        End If
    End Function


    Public Property Para35AuswertungAussetzen() As Boolean
        Get
            Return blnPara35AuswertungAussetzen
        End Get
        Set(ByVal value As Boolean)
            blnPara35AuswertungAussetzen = value
        End Set
    End Property

#End Region

    Public Overridable Property PositionFehlerhaft() As Boolean
        Get
            Return blnPositionFehlerhaft
        End Get
        Set(ByVal Wert As Boolean)
            ' PropertyChanged is raised only when the value actually changes, so setting the same
            ' value again sends no notification.
            If blnPositionFehlerhaft <> Wert Then
                blnPositionFehlerhaft = Wert
                PropertyChanged("PositionFehlerhaft")
            End If
        End Set
    End Property

#Region "EP-Werte für AB - Berechnung aus clsAP kopiert (Abschlag/Zuschlag - Thema)..."

    ''' <summary>
    ''' aufgrund Projektauftragsprogramm, Excel und clsAP
    ''' </summary>
    ''' <returns>Lohn-EP der Position ohne Prozentzuschlag/-abschlag (z.B. Rabatt, Honorar, Zuschlag, Ant01 Ausstattung...</returns>
    ''' <remarks></remarks>
    Function LohnEPOhneProzZuschlag() As Double
        ' Without a percentage, LohnEP already is the base labour price. With one, the price is
        ' rebuilt from the hourly amount plus minutes times price per minute; for example, 10 + 30
        ' × 0.5 = 25.
        If IsPositionMitPreis() Then
            If ProzentZuAbschlag = 0 Then
                Return LohnEP
            Else
                ' In print mode the result is converted with GetDruckwaehrungsbetrag.
                ' Pauschalposition and Zuschlag_mit_Basis_ add EP × Multi, rounded to 2 decimals,
                ' and outside print mode only Pauschalposition adds it.
                If DruckwerteKalk() Then
                    If Me.Zeilentyp = AuftragPositionsarten.Pauschalposition Then
                        Return ParentPositionCollection.GetDruckwaehrungsbetrag((SetNachkomma(StundenBetrag + Lohnminuten * PreisProLohnMinute, 4) + SetNachkomma(EP * Multi, 2)), 4)
                    ElseIf Me.Zeilentyp = AuftragPositionsarten.Zuschlag_mit_Basis_ Then
                        Return ParentPositionCollection.GetDruckwaehrungsbetrag((SetNachkomma(StundenBetrag + Lohnminuten * PreisProLohnMinute, 4) + SetNachkomma(EP * Multi, 2)), 4)
                    Else
                        Return ParentPositionCollection.GetDruckwaehrungsbetrag(SetNachkomma(StundenBetrag + Lohnminuten * PreisProLohnMinute, 4), 4)
                    End If
                Else
                    If Me.Zeilentyp = AuftragPositionsarten.Pauschalposition Then
                        Return (SetNachkomma(StundenBetrag + Lohnminuten * PreisProLohnMinute, 4) + SetNachkomma(EP * Multi, 2))
                    Else
                        Return SetNachkomma(StundenBetrag + Lohnminuten * PreisProLohnMinute, 4)
                    End If
                End If
            End If
        Else
            ' Positions without a price always return 0.
            Return 0
        End If
    End Function

    Friend Function LohnZuAbschlagAnteilEP() As Double
        ' The labour share of the percentage is the difference from the base price; for example,
        ' LohnEP 27.50 with a base of 25 gives 2.50. It is 0 unless ZuschlagAufLohn is set.
        If ZuschlagAufLohn Then
            Return LohnEP - LohnEPOhneProzZuschlag()
        Else
            Return 0
        End If
    End Function
    Friend Function LohnEKZuAbschlagAnteilEP() As Double
        If ZuschlagAufLohn Then
            ' The EK labour share applies the percentage directly; for example, 20 × 10 / 100 = 2,
            ' rounded to 4 decimals.
            Return SetNachkomma(LohnEKEP * ProzentZuAbschlag / 100, 4)
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Basierend auf clsAP MaterialEP, MaterialEPOhneMaterialrohstoffPosProzent, MaterialZuAbschlagAnteilEP, MaterialEKZuAbschlagAnteilEP
    ''' </summary>
    ''' <returns>EP ohne Prozentzuschlag/-abschlag (z.B. Rabatt, Honorar, Zuschlag, Ant01 Ausstattung..., RohstoffzuschlagEP ohne Anteil an Ausstattung(ist hier kein Anteil)</returns>
    ''' <remarks></remarks>
    Function MaterialEPOhneProzZuschlag() As Double

        ' The base is EP plus the raw-material surcharge, times Multi, minus the Para35Anteil
        ' part; for example, (8 + 2) × 1.5 × (1 − 0.2) = 12. In print mode it is converted to the
        ' print currency.
        If IsPositionMitPreis() Then
            If Not ParentPositionCollection Is Nothing AndAlso ParentPositionCollection.DruckwerteKalkulieren Then
                Return ParentPositionCollection.GetDruckwaehrungsbetrag(SetNachkomma((EP + MaterialRohstoffZuschlag) * Multi * (1 - Para35Anteil), 4), 4)
            Else
                Return SetNachkomma((EP + MaterialRohstoffZuschlag) * Multi * (1 - Para35Anteil), 4)
            End If
        Else
            Return 0
        End If

    End Function

    Friend Function MaterialEKZuAbschlagAnteilEP() As Double
        'Berechnet den EK-Anteil eines EP-Abschlags ohne Berücksichtigung der Menge
        If Zeilentyp = AuftragPositionsarten.Material Then
            ' Only Material rows with a price and ZuschlagAufMaterial get an EK share; for
            ' example, (8 + 2) × 10 / 100 = 1. Every other case falls through to 0.
            If IsPositionMitPreis() AndAlso ZuschlagAufMaterial Then
                Return SetNachkomma((EP + MaterialRohstoffZuschlag) * ProzentZuAbschlag / 100, 4)
            End If
        End If
        Return 0
    End Function


    ''' <summary>
    ''' MaterialEK ist nicht abgeleitet von AP sondern OwnerClass(Auftrag/Lieferschein/Rechnung) oder -untere Teile von der Paretn_class(OP/AP/LP/RP)
    ''' </summary>
    ''' <value></value>
    ''' <returns>EPAnteil durch Prozentzuschlag/abschlag</returns>
    ''' <remarks></remarks>
    Overridable Property ZuAbschlagEP() As Double
        Get
            ' A zero percentage always gives 0. Otherwise the material and labour shares are added
            ' and rounded to 2 decimals.
            If ProzentZuAbschlag = 0 Then
                Return 0
            Else
                Return SetNachkomma(MaterialZuAbschlagAnteilEP + LohnZuAbschlagAnteilEP, 2)
            End If
        End Get
        Set(ByVal value As Double)
            Dim dblMaterial As Double = MaterialEPOhneProzZuschlag()
            Dim dblLohn As Double = LohnEPOhneProzZuschlag()
            ' When the combined base is 0, ProzentZuAbschlag stays unchanged and only the
            ' notification is raised.
            If dblMaterial + dblLohn = 0 Then
            Else
                ' The ratio is rounded to 2 decimals before the ×100, so the percentage moves in
                ' whole steps; for example, 3.30 on a base of 25 gives 0.132 → 0.13 → 13.
                ProzentZuAbschlag = SetNachkomma(value / (dblMaterial + dblLohn), 2) * 100
            End If
            PropertyChanged("ZuAbschlagEP")
        End Set
    End Property

    Public Property LohnAufschlag() As Double
        Get
            ' The labour markup is LohnEP minus the EK price and minus the percentage share. In
            ' print mode the subtracted part is first converted to the print currency.
            If DruckwerteKalk() Then
                Return LohnEP - ParentPositionCollection.GetDruckwaehrungsbetrag(LohnEKEP + LohnZuAbschlagAnteilEP, 4)
            Else
                Return LohnEP - LohnEKEP - LohnZuAbschlagAnteilEP
            End If
        End Get
        Set(ByVal value As Double)

            If value > 0 Then

            Else

            End If

        End Set
    End Property
#End Region

#Region "--- EP + Multi + Gebühren + Nebenkosten = GP ---"

    Public Overridable Property DruckGP() As Double
        Get
            ' Alternative and eventual positions print no total.
            If (Alternativ OrElse Eventual) Then 'Nicht bei Alternativ-Positionen
                Return 0
            ElseIf Not (Not HierarchieHöher(0) AndAlso Zeilentyp <> AuftragPositionsarten.Z_Zuschlag) OrElse Zeilentyp = AuftragPositionsarten.Zuschlag_ohne_Berechnung Then

                ' Reached when HierarchieHöher(0) holds, for Z_Zuschlag rows and for
                ' Zuschlag_ohne_Berechnung rows; these print their unit price as the total,
                ' without multiplying by the quantity.
                Return SetNachkomma(DruckEP, 2)
            Else
                ' Closing positions whose order number is an internal VAT or multiplication number
                ' return DruckEP without rounding.
                If IsRechAbschlussPosition Then
                    If Projektauftrag.GetInterneBestellnummern.IsBestellNummer_MWST(Me.BestellNummer) OrElse Projektauftrag.GetInterneBestellnummern.IsBestellNummer_Multiplikation(Me.BestellNummer) Then
                        Return DruckEP '++Diese Enthält %-Angabe, keine Multiplikation
                    End If
                End If
                ' Everything else prints quantity times unit price, rounded to 2 decimals; for
                ' example, 3 × 12.50 = 37.50.
                Return SetNachkomma(AktAnzeigeMenge * DruckEP, 2)
            End If
        End Get
        Set(ByVal value As Double)
            Me.PropertyChanged("DruckGP")
        End Set
    End Property

    Public Overrides Property GP() As Double
        Get
            ' Surcharge rows return the sum of the three unit-price parts rounded to 2 decimals,
            ' without any multiplication by the quantity, since the quantity is a percentage
            ' there.
            If Zeilentyp = AuftragPositionsarten.Z_Zuschlag OrElse Zeilentyp = AuftragPositionsarten.Zuschlag_ohne_Berechnung Then
                Return SetNachkomma(LohnEP + MaterialEP + FremdEP, 2)
            Else
                If IsRechAbschlussPosition Then
                    If Projektauftrag.GetInterneBestellnummern.IsBestellNummer_MWST(Me.BestellNummer) OrElse Projektauftrag.GetInterneBestellnummern.IsBestellNummer_Multiplikation(Me.BestellNummer) Then
                        Return LohnEP + MaterialEP + FremdEP '++Diese Enthält %-Angabe, keine Multiplikation
                    End If
                End If
                ' For example, quantity 4 with Lohn 5, Material 10 and Fremd 1 gives 4 × 16 = 64.
                Return SetNachkomma(AktAnzeigeMenge * (LohnEP + MaterialEP + FremdEP), 2)
            End If
        End Get
        Set(ByVal value As Double)
            ' The setter stores nothing; it only raises the change notification so bound views
            ' read the computed value again.
            Me.PropertyChanged("GP")
        End Set
    End Property
#End Region

End Class
