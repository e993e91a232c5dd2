' Calculates labour and material values, with a breakdown per VAT rate, for the small-part entries
' of a position list. PositionKalkulieren is the entry point. It resets the entry's buckets and
' then branches on row type: hierarchy levels calculate and accumulate their subordinate entries,
' package starts go to PaketKalkulieren, total and subtotal rows go to ZwischensummeBerechnen, and
' plain entries use the inherited overload. Both range walks advance with NextPositionFürKalk,
' which jumps over a package's contents or a hierarchy level's subtree. Final-settlement rows
' register themselves in the parent collection's RechnungAbschlusspositionen, which a total
' calculation clears first.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.ProjektRegieauftrag.Basis

Partial Public Class clsKleinteilElementeEntity
  Inherits clsBaseProjektRegiePosition

#Region "Positionen"
  ''' <summary>
  ''' Sums a range of entries into this total or subtotal row. DruckwerteKalkulieren is only passed
  ''' on to PaketKalkulieren. Rows of any other type, and total rows that have neither a complete
  ''' range nor the final-settlement flag, are left unchanged.
  ''' </summary>
  Public Sub ZwischensummeBerechnen(DruckwerteKalkulieren As Boolean)
    ' In VB AndAlso binds tighter than OrElse, so the inner part reads "both range ends set, or
    ' final-settlement row". A final-settlement row therefore proceeds even with an empty range.
    If (Me.ZeilentypKalkulation = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_GesamtSumme _
   OrElse Me.ZeilentypKalkulation = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme) _
   AndAlso (Not Me.VonPosition Is Nothing AndAlso Not Me.BisPosition Is Nothing _
            OrElse Me.IsRechAbschlussPosition) Then

      ' CType throws if a stored range end is another position type. Nothing passes through
      ' unchanged.
      Dim PosVon As clsKleinteilElementeEntity = CType(Me.VonPosition, clsKleinteilElementeEntity)
      Dim PosBis As clsKleinteilElementeEntity = CType(Me.BisPosition, clsKleinteilElementeEntity)
      Debug.Print("ZW Berechnen " & Me.LfdNummer)
      If Me.IsRechAbschlussPosition Then
        ' For a final-settlement row the stored range is replaced. It runs from ElementAt(1), the
        ' second element because the index is zero-based, to the row just before this one.
        ' Precondition: this row must not be the first element, or ElementAt(-1) throws.
        PosVon = Me.ParentPositionCollection.ElementAt(1)
        PosBis = Me.ParentPositionCollection.ElementAt(Me.ParentPositionCollection.IndexOf(Me) - 1)
        If Me.ZeilentypKalkulation = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_GesamtSumme Then
          ' A grand-total row whose order number is the internal VAT one is recorded
          ' collection-wide as the VAT settlement row to print.
          If Me.Regieauftrag.GetInterneBestellnummern.IsBestellNummer_MWST(Me.BestellNummer) Then
            'es wird nicht die Summe der abgerechneten Positionen, sondern die des auszugebenden Rech.Abschlusses ermittelt
            Me.ParentPositionCollection.Gesamtkalkulation.ManuellerRechAbschluss_MWSTAusgabe = Me
          End If
        End If
      End If

      ' All sums below use +=, so without this reset repeated calls would keep adding onto the old
      ' values.
      KalkDetails.Init(True, False, False) 'Wichtig:  Reset der Kalk-Werte
      ' Byte counter, so MaxMWSTID above 255 would overflow the loop variable.
      Dim i As Byte
      For i = 1 To Me.Regieauftrag.ProjektRegieVorgaben.MaxMWSTID
        ' Only existing rate buckets are reset. Missing ones are created lazily during summing.
        If KalkDetails_NachMWST(i) IsNot Nothing Then KalkDetails_NachMWST(i).Init(True, False, False)
      Next

      ' Walks from PosVon up to PosBis inclusive. If PosBis is never reached, the walk ends when
      ' navigation returns Nothing.
      While Not PosVon Is Nothing
        ' Entries without a price add nothing but are still stepped over.
        If PosVon.IsPositionMitPreis Then
          'Paket kalkulieren
          If PosVon.IsPaketAnfang AndAlso (Not Me.IsPaketPos OrElse Not Me.PaketAnfang.Equals(PosVon)) Then
            'Paket berücksichtigen, aber nur wenn
            '- die Zwischensumme nicht kalkuliert wird,
            '- oder wenn Paket vom Anfang der Zwischensumme beginnt und diese nicht das Paket enthält.
            '(Gilt für des erste Paket und wenn nach einem Paket-Ende die Position genommen wird). Falls PaketKalkulieren falsch!
            PosVon.PaketKalkulieren(False, DruckwerteKalkulieren)
          End If
          ' Ignored, alternative, eventual and no-charge entries never reach the sum. A package
          ' starting at one of them has still been recalculated above.
          If Not PosVon.Ignorieren _
            AndAlso Not PosVon.Alternativ AndAlso Not PosVon.Eventual AndAlso Not PosVon.OhneBerechnung Then
            ' A package start contributes through its per-rate package values, not
            ' LohnEP/MaterialVK. NextPositionFürKalk then skips the package contents, so they are
            ' not counted twice.
            If PosVon.IsPaketAnfang Then
              'Paket addieren
              'Paketanfangs-KalkDetails_NachMWST addieren!

              Dim iMWSTID As Byte
              For iMWSTID = 1 To Me.Regieauftrag.ProjektRegieVorgaben.MaxMWSTID
                If PosVon.KalkDetailsPaketAnfangPos_NachMWST(iMWSTID) IsNot Nothing Then
                  If Me.KalkDetails_NachMWST(iMWSTID) Is Nothing Then
                    ' Buckets are created on demand and tagged with their rate ID so later lookups
                    ' can identify them.
                    Me.KalkDetails_NachMWST(iMWSTID) = New clsKalkulationDetails(0, Me)
                    Me.KalkDetails_NachMWST(iMWSTID).MWSTID = iMWSTID
                  End If

                  ' For a grand-total package start, Menge acts as a percentage. Example: Lohn 200
                  ' and Menge 5 add 200 * 5 / 100 = 10.
                  If PosVon.ZeilentypKalkulation = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_GesamtSumme Then
                    Me.KalkDetails_NachMWST(iMWSTID).LohnZuschlag += PosVon.KalkDetailsPaketAnfangPos_NachMWST(iMWSTID).Lohn _
                              * PosVon.Menge / 100
                    Me.KalkDetails_NachMWST(iMWSTID).MaterialZuschlag += PosVon.KalkDetailsPaketAnfangPos_NachMWST(iMWSTID).Material _
                              * PosVon.Menge / 100

                    ' The same amount also goes into the overall KalkDetails, so the overall value
                    ' equals the sum of all per-rate additions.
                    Me.KalkDetails.LohnZuschlag += PosVon.KalkDetailsPaketAnfangPos_NachMWST(iMWSTID).Lohn _
                              * PosVon.Menge / 100
                    Me.KalkDetails.MaterialZuschlag += PosVon.KalkDetailsPaketAnfangPos_NachMWST(iMWSTID).Material _
                              * PosVon.Menge / 100
                  Else
                    ' Otherwise Menge is a plain quantity. Example: Lohn 200 and Menge 3 add 600.
                    Me.KalkDetails_NachMWST(iMWSTID).LohnZuschlag += PosVon.KalkDetailsPaketAnfangPos_NachMWST(iMWSTID).Lohn _
                              * PosVon.Menge
                    Me.KalkDetails_NachMWST(iMWSTID).MaterialZuschlag += PosVon.KalkDetailsPaketAnfangPos_NachMWST(iMWSTID).Material _
                              * PosVon.Menge

                    Me.KalkDetails.LohnZuschlag += PosVon.KalkDetailsPaketAnfangPos_NachMWST(iMWSTID).Lohn _
                              * PosVon.Menge
                    Me.KalkDetails.MaterialZuschlag += PosVon.KalkDetailsPaketAnfangPos_NachMWST(iMWSTID).Material _
                              * PosVon.Menge
                  End If

                  ' The bucket's Lohn and Material are rebuilt from the running Zuschlag
                  ' accumulators through SetNachkomma with 2 after each addition. The accumulators
                  ' themselves keep full precision, and the last call's value stands.
                  Me.KalkDetails_NachMWST(iMWSTID).Lohn = UtilDouble.SetNachkomma(Me.KalkDetails_NachMWST(iMWSTID).LohnZuschlag, 2)
                  Me.KalkDetails_NachMWST(iMWSTID).Material = UtilDouble.SetNachkomma(Me.KalkDetails_NachMWST(iMWSTID).MaterialZuschlag, 2)
                End If
              Next

            Else

              ' Overall sum for non-package entries. A grand-total row inside the range counts its
              ' Menge as a percentage of LohnEP/MaterialVK. A VAT final-settlement row uses the
              ' order's UST instead, e.g. LohnEP 1000 and UST 19 add 190.
              If PosVon.ZeilentypKalkulation = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_GesamtSumme Then
                If PosVon.IsRechAbschlussPosition_MwSt Then
                  Me.KalkDetails.LohnZuschlag += PosVon.LohnEP _
                        * Me.Regieauftrag.UST / 100
                  Me.KalkDetails.MaterialZuschlag += PosVon.MaterialVK _
                        * Me.Regieauftrag.UST / 100
                Else
                  Me.KalkDetails.LohnZuschlag += PosVon.LohnEP _
                        * PosVon.Menge / 100
                  Me.KalkDetails.MaterialZuschlag += PosVon.MaterialVK _
                        * PosVon.Menge / 100
                End If
              Else
                ' Plain entries add unit price times quantity. Example: LohnEP 12.5 and Menge 4
                ' add 50.
                Me.KalkDetails.LohnZuschlag += PosVon.LohnEP _
                        * PosVon.Menge
                Me.KalkDetails.MaterialZuschlag += PosVon.MaterialVK _
                        * PosVon.Menge
              End If

              Dim iMWSTID As Byte
              ' The per-rate breakdown covers only the rates for which the entry already holds a
              ' bucket.
              For iMWSTID = 1 To Me.Regieauftrag.ProjektRegieVorgaben.MaxMWSTID
                If PosVon.KalkDetails_NachMWST(iMWSTID) IsNot Nothing Then
                  If Me.KalkDetails_NachMWST(iMWSTID) Is Nothing Then
                    Me.KalkDetails_NachMWST(iMWSTID) = New clsKalkulationDetails(0, Me)
                    Me.KalkDetails_NachMWST(iMWSTID).MWSTID = iMWSTID
                  End If
                  If PosVon.ZeilentypKalkulation = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_GesamtSumme _
                                   AndAlso PosVon.IsRechAbschlussPosition_MwSt Then
                    ' For a VAT final-settlement row, its own per-rate accumulators are multiplied
                    ' by the value GetMWSTSatz returns for that rate ID.
                    Me.KalkDetails_NachMWST(iMWSTID).LohnZuschlag += PosVon.KalkDetails_NachMWST(iMWSTID).LohnZuschlag _
                                    * Me.Regieauftrag.GetMWSTSatz(iMWSTID)
                    Me.KalkDetails_NachMWST(iMWSTID).MaterialZuschlag += PosVon.KalkDetails_NachMWST(iMWSTID).MaterialZuschlag _
                                   * Me.Regieauftrag.GetMWSTSatz(iMWSTID)
                  ElseIf PosVon.ZeilentypKalkulation = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_GesamtSumme Then
                    ' For other grand-total rows the percentage formula is applied to each rate
                    ' bucket that row has.
                    Me.KalkDetails_NachMWST(iMWSTID).LohnZuschlag += PosVon.LohnEP _
                                  * PosVon.Menge / 100
                    Me.KalkDetails_NachMWST(iMWSTID).MaterialZuschlag += PosVon.MaterialVK _
                              * PosVon.Menge / 100
                  Else
                    ' Plain entries add price times quantity into each bucket they hold.
                    Me.KalkDetails_NachMWST(iMWSTID).LohnZuschlag += PosVon.LohnEP _
                                    * PosVon.Menge
                    Me.KalkDetails_NachMWST(iMWSTID).MaterialZuschlag += PosVon.MaterialVK _
                              * PosVon.Menge

                  End If

                  Me.KalkDetails_NachMWST(iMWSTID).Lohn = UtilDouble.SetNachkomma(Me.KalkDetails_NachMWST(iMWSTID).LohnZuschlag, 2)
                  Me.KalkDetails_NachMWST(iMWSTID).Material = UtilDouble.SetNachkomma(Me.KalkDetails_NachMWST(iMWSTID).MaterialZuschlag, 2)
                End If
              Next
            End If
          End If
        End If
        ' The end test comes before advancing, so PosBis itself is included in the sum.
        If PosVon.Equals(PosBis) Then Exit While
        ' Hierarchy levels step with NextPosition so their sub-entries are summed one by one.
        ' NextPositionFürKalk would jump past the whole subtree.
        If PosVon.IsHierarchiestufe Then
          PosVon = CType(PosVon.NextPosition, clsKleinteilElementeEntity)
        Else
          PosVon = PosVon.NextPositionFürKalk
        End If
      End While
      ' The overall values take the unrounded sums, unlike the per-rate buckets above.
      KalkDetails.Lohn = KalkDetails.LohnZuschlag
      KalkDetails.Material = KalkDetails.MaterialZuschlag  'entspricht immer dem Summe-Wert

      'Provisorium, dient zur Kennzeichnung der MWST-Position nicht aber Ermittlung des MWST-Anteils
      If Me.ParentPositionCollection Is Nothing OrElse (Me.ParentPositionCollection.AllowEdit AndAlso Not Me.ParentPositionCollection.KalkulationInDruckwaehrung) Then
        ' Vk1 and Vk2 both receive KalkDetails.Summe in every branch. Price fields are only
        ' written when there is no collection, or when it is editable and not calculating in print
        ' currency.
        If Me.Regieauftrag.ListenpreisKalkulation Then
          If Not IsMareonZuschlag() Then
            Me.Vk1 = Me.KalkDetails.Summe
          Else
            Me.Vk1 = Me.KalkDetails.Summe
          End If
          Me.Vk2 = Me.KalkDetails.Summe
        Else
          Me.Vk1 = Me.KalkDetails.Summe
          If Not IsMareonZuschlag() Then
            Me.Vk2 = Me.KalkDetails.Summe
          Else
            Me.Vk2 = Me.KalkDetails.Summe
          End If
        End If
        ' Brutto follows Vk1, and the multipliers and surcharge group are reset before
        ' UpdatePreisausgabe refreshes the price output.
        Me.Brutto = Vk1
        Me.Multi = 1
        Me.MultiZuschlag = 1
        Me.ZuschlGr = ""
        Me.UpdatePreisausgabe()
      End If


    End If

  End Sub
  ''' <summary>
  ''' Returns the next entry for a calculation walk. For a row-less or valid attached row, a package
  ''' start jumps past its PaketEnde and a hierarchy level jumps to the next level. In every other
  ''' case it returns plain NextPosition.
  ''' </summary>
  Public Function NextPositionFürKalk() As clsKleinteilElementeEntity
    ' A missing row counts as valid. Because of AndAlso, RowState is checked before ValidRow is
    ' called.
    If objRow Is Nothing OrElse (objRow.RowState <> DataRowState.Detached AndAlso ValidRow()) Then
      If Me.IsPaketAnfang Then
        ' A package without an end returns Nothing, which ends the caller's loop.
        If Me.PaketEnde Is Nothing Then Return Nothing
        ' The cast to clsBasePosition is needed to reach NextPosition on the package end.
        Return CType(CType(Me.PaketEnde, clsBasePosition).NextPosition, clsKleinteilElementeEntity)
      ElseIf Me.IsHierarchiestufe Then
        Return CType(Me.NextHierarchiestufe, clsKleinteilElementeEntity)
      End If
    End If
    Return CType(Me.NextPosition, clsKleinteilElementeEntity)
  End Function

  ''' <summary>
  ''' Recalculates this entry and returns its KalkDetails. Hierarchy levels recurse into their
  ''' sub-entries, so calling it on a top level recalculates the whole subtree.
  ''' </summary>
  Public Overrides Function PositionKalkulieren() As Quatero.ProjektRegieauftrag.Basis.clsKalkulationDetails
    ' The overall, alternative and eventual buckets at index 0 are created lazily, otherwise
    ' reset, so every call starts from zero.
    If Me.KalkDetails Is Nothing Then
      Me.KalkDetails = New clsKalkulationDetails(0, Me)
    Else
      KalkDetails.Init(True, False, False) 'Wichtig:  Reset der Kalk-Werte
    End If

    If Me.KalkDetailsAlternativ(0) Is Nothing Then
      Me.KalkDetailsAlternativ(0) = New clsKalkulationDetails(0, Me)
    Else
      Me.KalkDetailsAlternativ(0).Init(True, False, False) 'Wichtig:  Reset der Kalk-Werte
    End If

    If Me.KalkDetailsEventual(0) Is Nothing Then
      Me.KalkDetailsEventual(0) = New clsKalkulationDetails(0, Me)
    Else
      Me.KalkDetailsEventual(0).Init(True, False, False) 'Wichtig:  Reset der Kalk-Werte
    End If

    Dim PosErsteUP As clsKleinteilElementeEntity
    Dim iMWSTID As Integer

    For i As Integer = 1 To Me.Regieauftrag.ProjektRegieVorgaben.MaxMWSTID
      If KalkDetails_NachMWST(i) IsNot Nothing Then KalkDetails_NachMWST(i).Init(True, False, False)
    Next

    ' The list is cleared before the pass. Final-settlement rows re-add themselves at the end of
    ' their own calculation, so the list reflects only the current pass.
    If Me.IsGesamtkalkulation Then
      Me.ParentPositionCollection.RechnungAbschlusspositionen.Clear()
    End If

    ' Detached or invalid rows are not calculated. They return the freshly reset KalkDetails.
    If Me.objRow Is Nothing OrElse (Me.ValidRow AndAlso Me.objRow.RowState <> DataRowState.Detached) Then

      If IsHierarchiestufe Then
        'alle nachfolgenden kleineren Hierarchiestufen ansteuern
        PosErsteUP = CType(Me.NextPosition, clsKleinteilElementeEntity)
        ' Visits following entries while they rank below this level. The first entry at the same
        ' or a higher level ends the walk.
        While PosErsteUP IsNot Nothing AndAlso PosErsteUP.HierarchieKleiner(Me)
          ' Entries with an invalid or detached row, and ignored entries, add nothing but are
          ' still stepped over.
          If (PosErsteUP.Row Is Nothing OrElse (PosErsteUP.ValidRow AndAlso PosErsteUP.Row.RowState <> DataRowState.Detached)) _
                AndAlso Not PosErsteUP.Ignorieren Then

            Dim Faktor As Double
            ' Each sub-entry is recalculated first. A nested level aggregates its own subtree
            ' here, and NextPositionFürKalk then skips that subtree, so it is counted only through
            ' the nested level's totals.
            PosErsteUP.PositionKalkulieren()
            If PosErsteUP.IsPositionMitPreis OrElse PosErsteUP.IsHierarchiestufe Then
              ' Faktor examples: a grand-total row with AktAnzeigeMenge 3 gives 0.03, a hierarchy
              ' level gives 1, and a plain entry with AktAnzeigeMenge 4 gives 4.
              If PosErsteUP.ZeilentypKalkulation = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_GesamtSumme Then
                Faktor = PosErsteUP.AktAnzeigeMenge / 100
              ElseIf PosErsteUP.IsHierarchiestufe Then
                Faktor = 1
              Else
                Faktor = PosErsteUP.AktAnzeigeMenge
              End If

              ' Alternative entries go only into the alternative buckets and never into the main
              ' total.
              If PosErsteUP.Alternativ Then
                Quatero.ProjektRegieauftrag.Basis.clsKalkulationDetails.WerteUebertragen(Me.KalkDetailsAlternativ(0), PosErsteUP.KalkDetails * Faktor, Quatero.ProjektRegieauftrag.Basis.clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren, True, False, True, True, True)
                If PosErsteUP.IsHierarchiestufe Then
                  For iMWSTID = 1 To Me.Regieauftrag.ProjektRegieVorgaben.MaxMWSTID
                    If PosErsteUP.KalkDetailsAlternativ_NachMWST(iMWSTID) IsNot Nothing Then
                      If Me.KalkDetailsAlternativ_NachMWST(iMWSTID) Is Nothing Then _
                        Me.KalkDetailsAlternativ_NachMWST(iMWSTID) = New clsKalkulationDetails(0, Me)
                      ' For a nested level, each of its rate buckets is added in turn.
                      Quatero.ProjektRegieauftrag.Basis.clsKalkulationDetails.WerteUebertragen(Me.KalkDetailsAlternativ_NachMWST(iMWSTID), _
                        PosErsteUP.KalkDetails_NachMWST(iMWSTID) * Faktor, Quatero.ProjektRegieauftrag.Basis.clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren, True, False, True, True, True)
                    End If
                  Next
                Else
                  ' A plain alternative entry is added only under its own MWSTID.
                  If Me.KalkDetailsAlternativ_NachMWST(PosErsteUP.MWSTID) Is Nothing Then
                    Me.KalkDetailsAlternativ_NachMWST(PosErsteUP.MWSTID) = New clsKalkulationDetails(0, Me)
                  End If
                  Quatero.ProjektRegieauftrag.Basis.clsKalkulationDetails.WerteUebertragen(Me.KalkDetailsAlternativ_NachMWST(PosErsteUP.MWSTID), _
          PosErsteUP.KalkDetails_NachMWST(PosErsteUP.MWSTID) * Faktor, Quatero.ProjektRegieauftrag.Basis.clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren, True, False, True, True, True)
                End If
              ElseIf PosErsteUP.Eventual Then
                ' Eventual entries go only into the eventual buckets, mirroring the alternative
                ' branch.
                Quatero.ProjektRegieauftrag.Basis.clsKalkulationDetails.WerteUebertragen(Me.KalkDetailsEventual(0), PosErsteUP.KalkDetails * Faktor, Quatero.ProjektRegieauftrag.Basis.clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren, True, False, True, True, True)
                If PosErsteUP.IsHierarchiestufe Then
                  For iMWSTID = 1 To Me.Regieauftrag.ProjektRegieVorgaben.MaxMWSTID
                    If PosErsteUP.KalkDetailsEventual_NachMWST(iMWSTID) IsNot Nothing Then
                      If Me.KalkDetailsEventual_NachMWST(iMWSTID) Is Nothing Then _
                        Me.KalkDetailsEventual_NachMWST(iMWSTID) = New clsKalkulationDetails(0, Me)
                      Quatero.ProjektRegieauftrag.Basis.clsKalkulationDetails.WerteUebertragen(Me.KalkDetailsEventual_NachMWST(iMWSTID), _
                        PosErsteUP.KalkDetails_NachMWST(iMWSTID) * Faktor, Quatero.ProjektRegieauftrag.Basis.clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren, True, False, True, True, True)
                    End If
                  Next
                Else
                  If Me.KalkDetailsEventual_NachMWST(PosErsteUP.MWSTID) Is Nothing Then
                    Me.KalkDetailsEventual_NachMWST(PosErsteUP.MWSTID) = New clsKalkulationDetails(0, Me)
                  End If
                  Quatero.ProjektRegieauftrag.Basis.clsKalkulationDetails.WerteUebertragen(Me.KalkDetailsEventual_NachMWST(PosErsteUP.MWSTID), _
          PosErsteUP.KalkDetails_NachMWST(PosErsteUP.MWSTID) * Faktor, Quatero.ProjektRegieauftrag.Basis.clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren, True, False, True, True, True)
                End If
              ElseIf PosErsteUP.OhneBerechnung AndAlso PosErsteUP.IsPaketAnfang Then
                'die Werte werden positiv übertragen (damit alles nachkalkuliert wird)
                'Paket-Anfangspositionen werden auf 0, den Paketwert können die Unterpositionen ausweisen.
                'Paket-Wert würde sonst zweimal erscheinen.
                Dim Kalk As Object = PosErsteUP.KalkDetails * PosErsteUP.AktAnzeigeMenge
                ' Kalk is declared Object, so these assignments are late-bound. Sale fields are
                ' zeroed and each Aufschlag is set to minus its EK.
                Kalk.Material = 0
                Kalk.MaterialAufschlag = -Kalk.MaterialEK
                Kalk.MaterialZuschlag = 0
                Kalk.MaterialAbschlag = 0
                Kalk.Lohn = 0
                Kalk.LohnAufschlag = -Kalk.LohnEK
                Kalk.LohnZuschlag = 0
                Kalk.LohnAbschlag = 0
                Kalk.Fremd = 0
                Kalk.FremdAufschlag = -Kalk.FremdEK
                Kalk.FremdZuschlag = 0
                Kalk.FremdAbschlag = 0
                ' This adjusted copy goes only into the overall KalkDetails. No rate bucket
                ' receives it.
                Quatero.ProjektRegieauftrag.Basis.clsKalkulationDetails.WerteUebertragen(Me.KalkDetails, Kalk, Quatero.ProjektRegieauftrag.Basis.clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren, True, False, True, True, True)
              Else
                ' Grand-total rows with the internal VAT order number contribute nothing to the
                ' level.
                If PosErsteUP.ZeilentypKalkulation = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_GesamtSumme AndAlso _
                        PosErsteUP.Regieauftrag.GetInterneBestellnummern.IsBestellNummer_MWST(PosErsteUP.BestellNummer) Then
                  'Zwischensumme
                Else

                  ' All remaining entries add their scaled values to the overall total.
                  Quatero.ProjektRegieauftrag.Basis.clsKalkulationDetails.WerteUebertragen(Me.KalkDetails, PosErsteUP.KalkDetails * Faktor, Quatero.ProjektRegieauftrag.Basis.clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren, True, False, True, True, True)

                  'Kalkulationsdetails für jeden MWST-Satz übertragen
                  If PosErsteUP.IsHierarchiestufe OrElse PosErsteUP.Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_GesamtSumme OrElse PosErsteUP.Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme Then
                    '-> Summen zusammen neu ermitteln, da zusätzlich Brutto-Positionen ausgewiesen werden
                    For iMWSTID = 1 To Me.Regieauftrag.ProjektRegieVorgaben.MaxMWSTID
                      ' Nested levels and total/subtotal rows, tested by Zeilentyp rather than
                      ' ZeilentypKalkulation, pass on every rate bucket they hold.
                      If PosErsteUP.KalkDetails_NachMWST(iMWSTID) IsNot Nothing Then
                        If Me.KalkDetails_NachMWST(iMWSTID) Is Nothing Then
                          Me.KalkDetails_NachMWST(iMWSTID) = New clsKalkulationDetails(0, Me)
                          Me.KalkDetails_NachMWST(iMWSTID).MWSTID = CByte(iMWSTID)
                        End If

                        Quatero.ProjektRegieauftrag.Basis.clsKalkulationDetails.WerteUebertragen(Me.KalkDetails_NachMWST(iMWSTID), PosErsteUP.KalkDetails_NachMWST(iMWSTID) * Faktor, Quatero.ProjektRegieauftrag.Basis.clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren, True, False, True, True, True)
                      End If
                    Next
                  ElseIf PosErsteUP.IsPaketAnfang Then
                    'alle Komponenten übertragen
                    For iMWSTID = 1 To Me.Regieauftrag.ProjektRegieVorgaben.MaxMWSTID
                      ' Package starts pass on their per-rate package values, scaled by Faktor.
                      If PosErsteUP.KalkDetailsPaketAnfangPos_NachMWST(CByte(iMWSTID)) IsNot Nothing Then
                        If Me.KalkDetails_NachMWST(iMWSTID) Is Nothing Then
                          Me.KalkDetails_NachMWST(iMWSTID) = New clsKalkulationDetails(0, Me)
                          Me.KalkDetails_NachMWST(iMWSTID).MWSTID = CByte(iMWSTID)
                        End If

                        Quatero.ProjektRegieauftrag.Basis.clsKalkulationDetails.WerteUebertragen(Me.KalkDetails_NachMWST(iMWSTID), PosErsteUP.KalkDetailsPaketAnfangPos_NachMWST(CByte(iMWSTID)) * Faktor, Quatero.ProjektRegieauftrag.Basis.clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren, True, False, True, True, True)
                      End If
                    Next
                  Else
                    ' Plain entries feed only the bucket of their own rate, which is created and
                    ' tagged here if missing.
                    If Me.KalkDetails_NachMWST(PosErsteUP.MWSTID) Is Nothing Then
                      Me.KalkDetails_NachMWST(PosErsteUP.MWSTID) = New clsKalkulationDetails(0, Me)
                      Me.KalkDetails_NachMWST(PosErsteUP.MWSTID).MWSTID = PosErsteUP.MWSTID
                    End If
                    Quatero.ProjektRegieauftrag.Basis.clsKalkulationDetails.WerteUebertragen(Me.KalkDetails_NachMWST(PosErsteUP.MWSTID), _
                                                PosErsteUP.KalkDetails_NachMWST(PosErsteUP.MWSTID) * Faktor, _
                                                Quatero.ProjektRegieauftrag.Basis.clsKalkulationDetails.TypKalkWerteUebertragenModus.Addieren, True, False, True, True, True)
                  End If
                End If
              End If
            End If
          End If

          ' The walk advances with NextPositionFürKalk, so packages and nested levels are handled
          ' as single units.
          PosErsteUP = PosErsteUP.NextPositionFürKalk
        End While

        'Werte ggf. setzen, aus NextpositionFürKalk rausgenommen, da durch Endlosschleife bedingt
        Me.UpdatePreisausgabe()
      ElseIf Me.IsPaketAnfang Then
        'kleine Hierarchiestufe ab Paket ansteuern
        Me.PaketKalkulieren(False, False)
      ElseIf Me.ZeilentypKalkulation = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_GesamtSumme OrElse Me.ZeilentypKalkulation = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme Then
        ' Total rows are summed with DruckwerteKalkulieren set to False.
        Me.ZwischensummeBerechnen(False)
      Else

        ' Plain entries are calculated by the inherited overload, once into the overall details
        ' and once into their own rate bucket.
        Me.PositionKalkulieren(Me, Me.KalkDetails, False, False, Nothing)
        If Me.KalkDetails_NachMWST(Me.MWSTID) Is Nothing Then
          Me.KalkDetails_NachMWST(Me.MWSTID) = New clsKalkulationDetails(0, Me)
        End If

        Me.PositionKalkulieren(Me, Me.KalkDetails_NachMWST(Me.MWSTID), False, False, Nothing)
      End If

      'Provisorium, dient zur Kennzeichnung der MWST-Position nicht aber Ermittlung des MWST-Anteils
      If Me.IsRechAbschlussPosition Then
        ' Registered so the collection knows this pass's final-settlement rows.
        Me.ParentPositionCollection.RechnungAbschlusspositionen.Add(Me)
      End If

    End If
    ' Always returns KalkDetails. For skipped rows these are the reset values.
    Return Me.KalkDetails
  End Function


#End Region

End Class
