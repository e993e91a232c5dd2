' Recalculates the prices of order positions so that a contribution margin or a selling-price
' total reaches a requested amount, and copies positions to and from small-parts entities. The two
' margin methods search by repeated halving for scale factors on the material multiplier, the
' per-minute labour rate and the multiplier of Zeilentyp 50 rows. After each trial they run
' AuftragNeuKalkulieren and read the result back from KalkDetails. CopyFromRegiePosition and
' CopyToRegiePosition translate between two-letter Kennziffer codes and Zeilentyp values, and
' between flag booleans and bits of Kennung. CopyTo and CopyFrom dispatch to them or to the base
' class. Option Compare Text makes the string comparisons here ignore case, including the Select
' Case on Kennziffer.
Option Compare Text

Imports System.Linq
Imports Quatero.Adressen.Allgemein
Imports Quatero.Artikel.Daten.Sätze
Imports Quatero.Artikel.Suchen
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Regieauftrag.Datenzugriff
Imports Quatero.Terminplaner.Allgemein.Sätze

Partial Public MustInherit Class clsBaseAuftragPosition
    Inherits ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition

#Region "Abruf"
#Region "Deckungsbeitrag kalulieren"
    ''' <summary>
    ''' What the amount given to SetDeckungsbeitrag means: a change of the contribution margin per
    ''' labour hour, or of the net price (after or before the EUR surcharge) or of the gross price.
    ''' </summary>
    Public Enum TypSetDeckungsbeitragAenderArt
        ''' <summary>
        ''' The amount is per labour hour. SetDeckungsbeitrag multiplies it by the position's hours
        ''' before using it as a margin change.
        ''' </summary>
        DeckungsbeitragProStunde
        VKNetto
        VKNettoVorEURZuschlag
        ''' <summary>
        ''' The amount is a gross figure. SetDeckungsbeitrag divides it by the rounded VAT factor to
        ''' get a net difference.
        ''' </summary>
        VKBrutto
    End Enum

    ''' <summary>
    ''' Deckungsbeitrag nur für diese Position erhöhen
    ''' EP anpassen)
    ''' </summary>
    Public Shared Sub SetDeckungsbeitrag(ByVal Pos As clsBaseAuftragPosition,
                                         ByVal MengeAusAufmass As Boolean,
                                         ByVal IncGemeinProz As Boolean,
                                         ByVal MatProz As Double,
                                         ByVal LohnProz As Double,
                                         ByVal Differenz As Double,
                                         ByVal KalkStdLohnNeueVariante As Boolean,
                                         ByVal ÄnderArt As TypSetDeckungsbeitragAenderArt,
                                         Optional ByVal BisPosition As clsBaseAuftragPosition = Nothing)

        ' Trial counter. The main loop runs while it is below 30, so there are at most 29
        ' recalculations.
        Dim iCount As Integer
        ' Each share (material, labour, Zeilentyp 50 multiplier) has its own set of variables. The
        ' trial factor is the midpoint of _min and _max. _soll is the target total for that share.
        ' Z is the factor already applied in the previous trial.
        Dim Value1 As Double 'Multi
        Dim Value1Z As Double 'Multi
        Dim Value1_min As Double
        Dim Value1_max As Double
        Dim Value1_calc As Double
        Dim Value1_soll As Double

        Dim Value2 As Double 'LohnProzuschlag
        Dim Value2Z As Double 'LohnProzuschlag
        Dim Value2_min As Double
        Dim Value2_max As Double
        Dim Value2_calc As Double
        Dim Value2_soll As Double

        Dim Value3 As Double 'Multizuschlag Fremdleistung Preis
        Dim Value3Z As Double 'Multizuschlag Fremdleistung Preis
        Dim Value3_min As Double
        Dim Value3_max As Double
        Dim Value3_calc As Double
        Dim Value3_soll As Double

        ' The starting figure the change is added to: the sum before the EUR surcharge for the
        ' three price kinds, otherwise the DB of the position's calculation details.
        Dim KalkKr As Double

        Dim ColPositions As clsPositionCollection

        ' The whole collection is recalculated on each trial, not only the positions being
        ' adjusted.
        ColPositions = Pos.ParentPositionCollection

        If ÄnderArt = TypSetDeckungsbeitragAenderArt.DeckungsbeitragProStunde Then
            ' With zero labour time the per-hour amount is used unchanged as the total difference.
            If Pos.KalkDetails.LohnStundenPlusLohnMinuten <> 0 Then
                If Pos.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.FremdleistungszeileAlsLohnposition Then
                    ' Hours of temporary workers are left out for this row type. For example, 10
                    ' labour hours with 4 temp hours and 5 per hour give a difference of 30.
                    Differenz = Differenz * (Pos.KalkDetails.LohnStundenPlusLohnMinuten - Pos.KalkDetails.LeiharbeiterStunden)
                Else
                    Differenz = Differenz * Pos.KalkDetails.LohnStundenPlusLohnMinuten
                End If
            End If
        ElseIf ÄnderArt = TypSetDeckungsbeitragAenderArt.VKBrutto Then
            ' Example: 119 gross with UST 19 gives 119 / 1.19 = 100 as the net difference, rounded
            ' to two decimals.
            Differenz = UtilDouble.SetNachkomma(Differenz / UtilDouble.SetNachkomma(1 + (Pos.Projektauftrag.UST / 100), 2), 2)
        End If
        If ÄnderArt = TypSetDeckungsbeitragAenderArt.VKNetto OrElse ÄnderArt = TypSetDeckungsbeitragAenderArt.VKNettoVorEURZuschlag OrElse ÄnderArt = TypSetDeckungsbeitragAenderArt.VKBrutto Then
            KalkKr = Pos.KalkDetails.SummeVorEURZuAbschlag
        Else
            KalkKr = DirectCast(Pos.KalkDetails, clsKalkulationDetails).DB
        End If
        ' Overall target. The loop stops as soon as the recalculated figure is within 0.01 of this
        ' value.
        Dim NeueSumme As Double = KalkKr + Differenz

        ' Matarial-EP-Differenz verteilen
        Dim Value1Prozent As Double = (1 - MatProz - LohnProz)
        ' Search range for the material factor. When lowering, the range is 0 to 1. When raising,
        ' it runs from 1 to a factor that would reach twice the material share.
        If MatProz > 0 Then
            Value1Z = 1
            Value1_soll = Pos.KalkDetails.Material + (Differenz * MatProz)
            Value1_min = 0
            If Differenz > 0 Then
                If Pos.KalkDetails.Material = 0 AndAlso ÄnderArt = TypSetDeckungsbeitragAenderArt.VKNetto Then
                    ' With no material yet and a net-price change, the unit price is set directly
                    ' so the multiplier yields the target material. Fixing both bounds at 1 then
                    ' keeps the multiplier unchanged during the search.
                    Pos.EP = Value1_soll / Pos.Multi
                    Value1_max = 1
                    Value1_min = 1
                Else
                    ' Example: material 100, difference 50, MatProz 0.5 gives a maximum of 150 /
                    ' 100 = 1.5. The first trial is then 1.25.
                    Value1_max = (Pos.KalkDetails.Material + 2 * Differenz * MatProz) / Pos.KalkDetails.Material
                    Value1_min = 1
                End If
            Else
                Value1_max = 1
            End If
        End If

        ' LohnProzuschlag-Differenz verteilen
        If LohnProz > 0 Then
            Value2Z = 1
            Value2_min = 0
            ' Für Zeilentyp-Hierarchiestufe oder Zeilentyp-Paket : 
            If Pos.IsHierarchiestufe OrElse Pos.IsPaketAnfang Then
                If Differenz > 0 Then
                    Value2_max = 10
                    Value2_min = 1
                Else
                    Value2_max = 1
                End If
                Value2_soll = Pos.KalkDetails.Lohn + (LohnProz * Differenz)
            Else
                'Positionen:
                If Pos.KalkDetails.Lohn > 0 Then
                    ' For a single position, min and max both start at the exact ratio. Example:
                    ' labour 200, difference 50, LohnProz 0.4 gives 1.1. The bound is widened
                    ' later if that ratio falls short.
                    Value2_max = 1 + ((Differenz * LohnProz) / Pos.KalkDetails.Lohn)
                    Value2_min = Value2_max
                Else
                    Value2_max = 1
                End If
                Value2_soll = Pos.KalkDetails.Lohn + (LohnProz * Differenz)
            End If
        End If

        ' MultiZuschlag Fremdleistungs-Position
        If Value1Prozent > 0 Then
            Value3Z = 1
            Value3_min = 0
            Value3_soll = Pos.KalkDetails.Fremd + (Value1Prozent * Differenz)
            If Value3_soll = 0 Then
                Value3_max = 1
            Else
                ' The upper bound is fifty times the ratio of the target to the target minus the
                ' share, giving a wide range to halve.
                Value3_max = 50 * (1 + ((Differenz * Value1Prozent) / Value3_soll))
            End If
        End If

        ' Suppresses the collection's overall screen updates while the trials run. The flag is
        ' reset and a single property change is raised after the loop.
        ColPositions.NoGesamtKalkScreenUpdate = True

        iCount = 1
        While (MatProz + LohnProz + Value1Prozent) > 0 AndAlso iCount < 30
            If MatProz > 0 Then
                ' Example of the Z division: a first trial of 1.5 with Z = 1 scales a multiplier
                ' of 2 to 3. A next trial of 1.25 with Z = 1.5 scales 3 by 0.833 to 2.5, which is
                ' 2 × 1.25. Each trial thus acts as a factor on the starting value, not on the
                ' previous result.
                Value1 = Value1_min + ((Value1_max - Value1_min) / 2)
                Value1_calc = Value1 / Value1Z
            End If
            If LohnProz > 0 Then
                Value2 = Value2_min + ((Value2_max - Value2_min) / 2)
                Value2_calc = Value2 / Value2Z
            End If
            If Value1Prozent > 0 Then
                Value3 = Value3_min + ((Value3_max - Value3_min) / 2)
                Value3_calc = Value3 / Value3Z
            End If

            Dim PosCurrent As clsBaseAuftragPosition = Pos
            ' Walks forward from Pos over the positions below it in the hierarchy. For a package
            ' start it walks until the package end, whatever the hierarchy.
            Do While (Not PosCurrent Is Nothing AndAlso ((PosCurrent.Equals(Pos) OrElse PosCurrent.HierarchieKleiner(Pos)) OrElse Pos.IsPaketAnfang)) ' Preis anpassen)
                ' Only priced positions that count toward the total are changed. Ignored,
                ' non-billed, alternative, eventual and fixed-price positions keep their values.
                If PosCurrent.IsPositionMitPreis AndAlso Not PosCurrent.Ignorieren AndAlso Not PosCurrent.OhneBerechnung AndAlso Not PosCurrent.Alternativ AndAlso Not PosCurrent.Eventual AndAlso Not PosCurrent.Fixpreis Then
                    If MatProz > 0 Then
                        ' Material scaling touches only row types below 50. Type 50 rows are
                        ' handled by the third factor further down.
                        If PosCurrent.Zeilentyp < 50 Then
                            PosCurrent.Multi = UtilDouble.SetNachkomma(PosCurrent.Multi * Value1_calc, 6)
                        End If
                    End If
                    If LohnProz > 0 Then
                        If IncGemeinProz = False Then
                            'EP anpassen
                            If PosCurrent.PreisProLohnMinute > 0 Then
                                ' Only rows that already have a per-minute rate are scaled. The
                                ' rate is rounded to cents.
                                PosCurrent.PreisProLohnMinuteDirekt = UtilDouble.SetNachkomma(PosCurrent.PreisProLohnMinute * Value2_calc, 2)
                            End If
                        Else
                            If PosCurrent.IsPositionMitPreis AndAlso PosCurrent.PreisProLohnMinute > 0 AndAlso PosCurrent.Lohnminuten > 0 AndAlso Not PosCurrent.Ignorieren AndAlso Not PosCurrent.OhneBerechnung AndAlso Not PosCurrent.Alternativ AndAlso Not PosCurrent.Eventual AndAlso Not PosCurrent.Fixpreis Then
                                Dim PosGemeinKosten As Double
                                Dim ZwischenLohnMati As Double
                                If PosCurrent.Gemeinkosten = 0 Then
                                    PosGemeinKosten = 100
                                Else
                                    PosGemeinKosten = PosCurrent.Gemeinkosten
                                End If
                                ZwischenLohnMati = Value2_calc
                                'EP anpassen
                                PosCurrent.PreisProLohnMinuteDirekt = UtilDouble.SetNachkomma(PosCurrent.PreisProLohnMinute * ZwischenLohnMati, 2)
                                ' With overheads included, the overhead value is scaled by the
                                ' same factor as the rate.
                                PosCurrent.Gemeinkosten = PosCurrent.Gemeinkosten * Value2_calc
                            End If
                        End If
                    End If
                    If Value1Prozent > 0 Then
                        If PosCurrent.Zeilentyp = 50 Then
                            PosCurrent.MultiDirekt = UtilDouble.SetNachkomma(PosCurrent.Multi * Value3_calc, 6)
                        End If
                    End If
                End If
                ' For a package, the row that ends the package is the last one processed.
                If Pos.IsPaketAnfang AndAlso PosCurrent.IsPaketEnde Then
                    PosCurrent = Nothing
                Else
                    PosCurrent = PosCurrent.NextPosition
                End If
            Loop
            ' Recalculates the whole order so that KalkDetails of Pos reflect this trial's prices.
            ColPositions.AuftragNeuKalkulieren()
            If ÄnderArt = TypSetDeckungsbeitragAenderArt.VKNetto OrElse ÄnderArt = TypSetDeckungsbeitragAenderArt.VKNettoVorEURZuschlag OrElse ÄnderArt = TypSetDeckungsbeitragAenderArt.VKBrutto Then
                If (Math.Abs(Pos.KalkDetails.SummeVorEURZuAbschlag - NeueSumme)) <= 0.01 Then Exit While
            Else
                If (Math.Abs(DirectCast(Pos.KalkDetails, clsKalkulationDetails).DB - NeueSumme)) <= 0.01 Then Exit While
            End If

            ' A share whose total is within 0.01 of its target has its percentage set to 0. That
            ' stops further changes to it and removes it from the loop condition.
            If MatProz > 0 Then
                If Math.Abs(Pos.KalkDetails.Material - Value1_soll) < 0.01 Then
                    MatProz = 0
                Else
                    If Pos.KalkDetails.Material < Value1_soll Then
                        ' On the first trial an undershoot doubles the upper bound instead of
                        ' raising the lower one, because the initial maximum may be too small.
                        If iCount = 1 Then
                            Value1_max = Value1 * 2
                        Else
                            Value1_min = Value1
                        End If
                    Else
                        Value1_max = Value1
                    End If
                    ' Remembers the factor now in effect, so the next trial divides it out.
                    Value1Z = Value1
                End If
            End If

            If LohnProz > 0 Then
                If Math.Abs(Pos.KalkDetails.Lohn - Value2_soll) < 0.01 Then
                    LohnProz = 0
                ElseIf Pos.KalkDetails.Lohn < Value2_soll Then
                    Value2_min = Value2
                    ' If the trial already sits at the upper bound and still falls short, the
                    ' range grows by 1 so the search can continue upward.
                    If Value2 = Value2_max Then
                        Value2_max += 1
                    End If
                Else
                    Value2_max = Value2
                End If
                Value2Z = Value2
            End If

            If Value1Prozent > 0 Then
                If Math.Abs(Pos.KalkDetails.Fremd - Value3_soll) < 0.01 Then
                    Value1Prozent = 0
                Else
                    If Pos.KalkDetails.Fremd < Value3_soll Then
                        Value3_min = Value3
                    Else
                        Value3_max = Value3
                    End If
                    Value3Z = Value3
                End If
            End If

            iCount += 1
        End While
        ColPositions.NoGesamtKalkScreenUpdate = False
        ' Raises one change notification for the collection's calculation details after all trials
        ' are done.
        ColPositions.KalkDetails.ParentPos.PropertyChanged("KalkDetails")
    End Sub

    ''' <summary>
    ''' Like SetDeckungsbeitrag, but works on an explicit set of positions and runs three separate
    ''' searches one after another. The first adjusts the multiplier, the second the labour rate and
    ''' the third the Zeilentyp 50 multiplier. Each search starts from the figure the previous one
    ''' reached, so the shares add up in turn. The measured figure is VKNetto when EndBetragÄndern
    ''' is set, otherwise the DB of Pos.
    ''' </summary>
    Public Shared Sub SetDeckungsbeitragSich(ByVal Pos As clsBaseAuftragPosition,
                                             ByVal MengeAusAufmass As Boolean,
                                             ByVal IncGemeinProz As Boolean,
                                             ByVal MatProz As Double,
                                             ByVal LohnProz As Double,
                                             ByVal Differenz As Double,
                                             ByVal KalkStdLohnNeueVariante As Boolean,
                                             ByVal EndBetragÄndern As Boolean,
                                             ByVal Positionen As ICollection)

        Dim iCount As Integer
        Dim Mem_Mult As Double 'Multi
        Dim Mem_Mult_Min As Double
        Dim Mem_Mult_Max As Double
        Dim Mem_Mult_Calc As Double
        Dim Mem_Mult_Z As Double

        Dim Mem_Zuschlag As Double 'LohnProzuschlag
        Dim Mem_Zuschlag_Min As Double
        Dim Mem_Zuschlag_Max As Double
        Dim Mem_Zuschlag_Calc As Double
        Dim Mem_Zuschlag_Z As Double
        Dim Mem_Zuschlag_Soll As Double

        Dim Mem_MultZusch_Preis As Double 'Multizuschlag Fremdleistung Preis
        Dim Mem_MultZusch_Preis_Min As Double
        Dim Mem_MultZusch_Preis_Max As Double
        Dim Mem_MultZusch_Preis_Calc As Double
        Dim Mem_MultZusch_Preis_Z As Double
        Dim Mem_MultZusch_Preis_Soll As Double
        Dim Value3Faktor As Double

        Dim PosActual As clsBaseAuftragPosition = Nothing

        Dim FirstValue As Double
        Dim NextValue As Double

        ' The share left for the Zeilentyp 50 multiplier, for example 1 − 0.5 − 0.3 = 0.2.
        Value3Faktor = 1 - MatProz - LohnProz

        If MatProz > 0 Then
            Mem_Mult_Z = 1
            If EndBetragÄndern = True Then
                FirstValue = Pos.KalkDetails.VKNetto
            Else
                FirstValue = DirectCast(Pos.KalkDetails, clsKalkulationDetails).DB
            End If
            ' Target for the multiplier search: the current figure plus the material share of the
            ' difference.
            NextValue = FirstValue + Differenz * MatProz
            Mem_Mult_Min = 0
            If Differenz > 0 Then
                ' When raising, the multiplier factor is searched between 0 and 20. When lowering,
                ' it is searched between 0 and 1.
                Mem_Mult_Max = 20
            Else
                Mem_Mult_Max = 1
            End If
            iCount = 1
            While iCount < 30
                Mem_Mult = Mem_Mult_Min + ((Mem_Mult_Max - Mem_Mult_Min) / 2)
                Mem_Mult_Calc = Mem_Mult / Mem_Mult_Z
                ' Unlike SetDeckungsbeitrag, every priced, counted position in the set gets its
                ' multiplier scaled, regardless of row type.
                For Each PosActual In Positionen
                    If PosActual.IsPositionMitPreis AndAlso Not PosActual.Ignorieren AndAlso Not PosActual.OhneBerechnung AndAlso Not PosActual.Alternativ AndAlso Not PosActual.Eventual AndAlso Not PosActual.Fixpreis Then
                        PosActual.Multi = UtilDouble.SetNachkomma(PosActual.Multi * Mem_Mult_Calc, 6)
                    End If
                Next
                ' After the For Each, PosActual holds the last enumerated position. Its parent
                ' collection is recalculated, so the set must not be empty.
                CType(PosActual.ParentPositionCollection, clsPositionCollection).AuftragNeuKalkulieren()
                If EndBetragÄndern = True Then
                    FirstValue = PosActual.KalkDetails.VKNetto
                Else
                    FirstValue = DirectCast(Pos.KalkDetails, clsKalkulationDetails).DB
                End If
                If Math.Abs(FirstValue - NextValue) <= 0.01 Then
                    ' Setting the counter to 5000 ends the While loop once the figure is within
                    ' 0.01.
                    iCount = 5000
                Else
                    If FirstValue < NextValue Then
                        ' On the first trial an undershoot doubles the upper bound rather than
                        ' raising the lower one.
                        If iCount = 1 Then
                            Mem_Mult_Max = Mem_Mult * 2
                        Else
                            Mem_Mult_Min = Mem_Mult
                        End If
                    Else
                        Mem_Mult_Max = Mem_Mult
                    End If
                    Mem_Mult_Z = Mem_Mult
                    iCount += 1
                End If
            End While
        End If

        If LohnProz > 0 Then
            If EndBetragÄndern = True Then
                FirstValue = PosActual.KalkDetails.VKNetto
            Else
                FirstValue = DirectCast(Pos.KalkDetails, clsKalkulationDetails).DB
            End If
            Mem_Zuschlag_Z = 1
            Mem_Zuschlag_Min = 0
            If Differenz > 0 Then
                Mem_Zuschlag_Max = 50
            Else
                Mem_Zuschlag_Max = 1
            End If
            ' The labour target starts from the figure left by the multiplier phase.
            Mem_Zuschlag_Soll = FirstValue + (LohnProz * Differenz)
            iCount = 1
            While iCount < 30
                Mem_Zuschlag = Mem_Zuschlag_Min + ((Mem_Zuschlag_Max - Mem_Zuschlag_Min) / 2)
                Mem_Zuschlag_Calc = Mem_Zuschlag / Mem_Zuschlag_Z
                If IncGemeinProz = False Then
                    For Each PosActual In Positionen
                        If PosActual.IsPositionMitPreis AndAlso Not PosActual.Ignorieren AndAlso Not PosActual.OhneBerechnung AndAlso Not PosActual.Alternativ AndAlso Not PosActual.Eventual AndAlso Not PosActual.Fixpreis Then
                            PosActual.PreisProLohnMinuteDirekt = UtilDouble.SetNachkomma(PosActual.PreisProLohnMinute * Mem_Zuschlag_Calc, 2)
                        End If
                    Next
                Else
                    If KalkStdLohnNeueVariante = True Then
                        'Leider nicht ohne Weiteres darstellbar, da UniAufschlag (1#+LoGbKostzu100) nicht als Faktor verändert werden kann.
                        'Die Gemeinkosten sollen aber weiterhin einen % gegebenen Faktor aufschlagen.
                        'Z.B. Wenn die Gemeinkosten so berechnet werden sollen: - statt Gemeinkosten = ZwischenLohnMaT * ZwischenLohnKosten / 100 - 
                        'Berechnung so: .Gemeinkosten = .Gemeinkosten + ZwischenLohnKosten.
                        'Die Bedeutung des Kalk_Stundensatz_Parameters würde dadurch verloren gehen und somit 
                        'diese Berechnung unberücksichtigt bleiben !!!
                    End If
                    'Obere Berechnungsart:
                    '- Preis auf LMin des Mp -       - OK -
                    '- Preis auf LMin mit Zuschlag des Mp -       - Verändert den Preis pro Einheit -
                    For Each PosActual In Positionen
                        If PosActual.IsPositionMitPreis AndAlso PosActual.PreisProLohnMinute > 0 AndAlso Not PosActual.Ignorieren AndAlso Not PosActual.OhneBerechnung AndAlso Not PosActual.Alternativ AndAlso Not PosActual.Eventual AndAlso Not PosActual.Fixpreis Then
                            Dim ZwischenLohnMati As Double
                            Dim GemeinKostenProzent As Double
                            If PosActual.Gemeinkosten = 0 Then
                                GemeinKostenProzent = 100
                            Else
                                GemeinKostenProzent = PosActual.Gemeinkosten
                            End If
                            ' Builds the new per-minute rate from allowance per hour / 60 plus net
                            ' wage times (1 + (wage-related costs + overhead% × factor) / 100). A
                            ' zero overhead is treated as 100%. Example: allowance 6, net 0.5,
                            ' wage costs 20, overhead 0, factor 1.2 gives 0.1 + 0.5 × 2.4 = 1.3.
                            ZwischenLohnMati = PosActual.AuslösungProStd / 60 + PosActual.LohnNetto * (1 + (PosActual.LohngebKosten + GemeinKostenProzent * Mem_Zuschlag_Calc) / 100)
                            ZwischenLohnMati = ZwischenLohnMati / PosActual.PreisProLohnMinute
                            ' Rate × (new / rate) leaves the rate equal to the value built above.
                            ' Row filtering above ensures the rate is greater than zero, so the
                            ' division is defined.
                            PosActual.PreisProLohnMinuteDirekt = PosActual.PreisProLohnMinute * ZwischenLohnMati
                            PosActual.Gemeinkosten = PosActual.Gemeinkosten * Mem_Zuschlag_Calc
                        End If
                    Next
                End If
                'Mit Multiplikator zuvor weitermachen
                CType(PosActual.ParentPositionCollection, clsPositionCollection).AuftragNeuKalkulieren()

                If EndBetragÄndern = True Then
                    FirstValue = PosActual.KalkDetails.VKNetto
                Else
                    FirstValue = DirectCast(Pos.KalkDetails, clsKalkulationDetails).DB
                End If

                ' Prüfung Haltepunkt !
                'Ganze Zahlen sind nicht erforderlich
                If Math.Abs(FirstValue - Mem_Zuschlag_Soll) <= 0.01 Then
                    iCount = 5000
                End If
                If FirstValue < Mem_Zuschlag_Soll Then
                    Mem_Zuschlag_Min = Mem_Zuschlag
                    ' An undershoot at the upper bound widens the range by 1, as in
                    ' SetDeckungsbeitrag.
                    If Mem_Zuschlag = Mem_Zuschlag_Max Then
                        Mem_Zuschlag_Max += 1
                    End If
                Else
                    Mem_Zuschlag_Max = Mem_Zuschlag
                End If
                Mem_Zuschlag_Z = Mem_Zuschlag
                iCount += 1
            End While
        End If

        If Value3Faktor > 0 Then
            If EndBetragÄndern = True Then
                FirstValue = PosActual.KalkDetails.VKNetto
            Else
                FirstValue = DirectCast(Pos.KalkDetails, clsKalkulationDetails).DB
            End If
            Mem_MultZusch_Preis_Z = 1
            Mem_MultZusch_Preis_Min = 0
            ' The upper bound scales with the ratio of the share to the current figure, for
            ' example 50 × (1 + 100 × 0.2 / 1000) = 51.
            Mem_MultZusch_Preis_Max = 50 * (1 + ((Differenz * Value3Faktor) / FirstValue))
            Mem_MultZusch_Preis_Soll = FirstValue + Value3Faktor * Differenz
            iCount = 1
            ' This phase allows up to 49 trials instead of 29.
            While iCount < 50
                Mem_MultZusch_Preis = Mem_MultZusch_Preis_Min + ((Mem_MultZusch_Preis_Max - Mem_MultZusch_Preis_Min) / 2)
                Mem_MultZusch_Preis_Calc = Mem_MultZusch_Preis / Mem_MultZusch_Preis_Z
                For Each PosActual In Positionen
                    ' Only Zeilentyp 50 rows are adjusted here. This phase does not check
                    ' IsPositionMitPreis.
                    If PosActual.Zeilentyp = 50 AndAlso Not PosActual.Ignorieren AndAlso Not PosActual.OhneBerechnung AndAlso Not PosActual.Alternativ AndAlso Not PosActual.Eventual AndAlso Not PosActual.Fixpreis Then
                        PosActual.MultiDirekt = UtilDouble.SetNachkomma(PosActual.Multi * Mem_MultZusch_Preis_Calc, 6)
                    End If
                Next
                'Mit Multiplikator zuvor weitermachen
                CType(PosActual.ParentPositionCollection, clsPositionCollection).AuftragNeuKalkulieren()
                If EndBetragÄndern = True Then
                    FirstValue = PosActual.KalkDetails.VKNetto
                Else
                    FirstValue = DirectCast(Pos.KalkDetails, clsKalkulationDetails).DB
                End If

                If Math.Abs(FirstValue - Mem_MultZusch_Preis_Soll) <= 0.01 Then
                    iCount = 5000
                End If
                If FirstValue < Mem_MultZusch_Preis_Soll Then
                    Mem_MultZusch_Preis_Min = Mem_MultZusch_Preis
                Else
                    Mem_MultZusch_Preis_Max = Mem_MultZusch_Preis
                End If
                Mem_MultZusch_Preis_Z = Mem_MultZusch_Preis
                iCount += 1
            End While
        End If
    End Sub

    ''' <summary>
    ''' Empty overridable method; derived position classes can supply a body.
    ''' </summary>
    Public Overridable Sub DELNotierungenKalkulieren(SaveInKalkDetails As clsKalkulationDetails)

    End Sub
#End Region
#End Region
#Region "Kopieren"
    ''' <summary>
    ''' Copying is allowed from any order position or small-parts entity. Other sources are decided
    ''' by the base class.
    ''' </summary>
    Public Overrides Function CanCopyFrom(ByVal Src As clsBasePosition) As Boolean
        If TypeOf Src Is clsBaseAuftragPosition OrElse TypeOf Src Is clsKleinteilElementeEntity Then
            Return True
        End If
        Return MyBase.CanCopyFrom(Src)
    End Function

    ''' <summary>
    ''' Same rule for targets as CanCopyFrom applies to sources.
    ''' </summary>
    Public Overrides Function CanCopyTo(ByVal Dest As clsBasePosition) As Boolean
        If TypeOf Dest Is clsBaseAuftragPosition OrElse TypeOf Dest Is clsKleinteilElementeEntity Then
            Return True
        End If
        Return MyBase.CanCopyTo(Dest)
    End Function

    ''' <summary>
    ''' Fills this order position from a small-parts entity. The entity's code is mapped to a row
    ''' type, and prices, times, texts and flags are taken over. Overheads, wage costs, allowance,
    ''' price info and hour values are reset. Codes not listed in the Select Case leave Zeilentyp
    ''' unchanged.
    ''' </summary>
    Public Sub CopyFromRegiePosition(ByVal RP As clsKleinteilElementeEntity,
                                     Optional ByVal KurztextKopieren As Boolean = True,
                                     Optional ByVal LangtextKopieren As Boolean = True)
        Dim AAKennung As Integer
        AAKennung = 0
        MengeAufmass = 0
        Select Case RP.Kennziffer
            Case "AP"
                Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Pos
            Case "LP"
                Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Lohnposition
            Case "LZ"
                Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Lohnzusatzposition
            Case "TB"
                Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.TextFürAufmaß
            Case "ZU"
                Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.MultiplikatorZuschlagszeile
            Case "ZS"
                Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.SumFremdleistungZeile
            Case "SV"
                Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.SonderVerkaufZeile
            Case "TP"
                ' Codes AP and TP both become a normal position, so the distinction is lost on the
                ' way back.
                Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Pos
            Case "TR"
                Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Textbaustein
        End Select

        Me.HKZ = RP.HKZ
        Me.BestellNummer = RP.BestellNummer

        Me.MATCHCODE = RP.MATCHCODE
        Me.ArtikelNummer = RP.ArtikelNummer

        ' In list-price calculation the entity's list multiplier is used, otherwise its surcharge
        ' multiplier. Because of Option Compare Text the comparison ignores case.
        If Me.Projektauftrag.KalkulationArt = "Listenpreise" Then
            Me.Multi = RP.Multi
        Else
            Me.Multi = RP.MultiZuschlag
        End If

        Me.EP = RP.EK
        Me.BruttoPreis = RP.Listenpreis
        Me.Para35AnteilProzent = RP.Para35AnteilProzent

        ' The group assignment is cleared and set back only when a project group with the same
        ' number has the same surcharge and per-minute rate. Otherwise the position keeps no
        ' group.
        If Not UtilString.IsStringLeer(RP.ZuschlGr) Then
            Me.ZuschlagGruppeDirekt = ""
            For Each Gruppe As clsProjektauftragZuschlaggruppe In Me.Projektauftrag.ZuschlagGruppen
                If Gruppe.Nummer = RP.ZuschlGr Then
                    If Gruppe.Zuschlag <> RP.Multi OrElse Gruppe.PreisProLohnminute <> DirectCast(RP, ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition).PreisProLohnMinute Then
                        Me.ZuschlagGruppeDirekt = ""
                    Else
                        Me.ZuschlagGruppeDirekt = RP.ZuschlGr
                    End If
                End If
            Next
        End If

        ' All copied labour minutes count as own minutes; the foreign-labour part is zero.
        Me.LohnMinutenDirekt = RP.Lohnminuten
        Me.LohnMinutenEigenDirekt = RP.Lohnminuten
        Me.LohnMinutenFremdDirekt = 0
        Me.MinutenWahl = Me.Projektauftrag.VorgabeMinutenWahl

        Me.Menge = RP.Menge
        Me.Einheit = RP.MengenEinheit

        Me.Gemeinkosten = 0
        Me.LohngebKosten = 0

        ' Positions with labour minutes but no rate of their own get the order's assembly rate per
        ' minute. Positions without minutes get rate 0.
        If RP.Lohnminuten > 0 Then
            If DirectCast(RP, ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition).PreisProLohnMinute = 0 Then
                Me.PreisProLohnMinuteDirekt = Me.Projektauftrag.AuftragDaten.MontageDMProMin
            Else
                Me.PreisProLohnMinuteDirekt = DirectCast(RP, ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition).PreisProLohnMinute
            End If
        Else
            Me.PreisProLohnMinuteDirekt = 0
        End If
        If LangtextKopieren Then
            Me.Langtext = RP.Langtext
        End If
        If KurztextKopieren Then
            Me.Kurz1 = RP.Kurz1
            Me.Kurz2 = RP.Kurz2
            Me.Kurz3 = RP.Kurz3
        End If

        ' Builds Kennung from flag bits: 64 print long text, 16 alternative, 4 package start, 1
        ' package end, 512 fixed price, 8 eventual. CopyToRegiePosition reads bit 64 back.
        If RP.Langtext_Drucken Then AAKennung = AAKennung Or 64
        If RP.Alternativ Then AAKennung = AAKennung Or 16
        If RP.IsPaketAnfang Then AAKennung = AAKennung Or 4
        If RP.IsPaketEnde Then AAKennung = AAKennung Or 1
        If RP.Fixpreis Then AAKennung = AAKennung Or 512
        If RP.Eventual Then AAKennung = AAKennung Or 8

        Me.Kennung = AAKennung

        Me.PreisInfoArt = ""
        Me.PreisInfoPreis = 0

        Me.AuslösungProStd = 0

        ' The entity's discount is a fraction. Example: 0.05 becomes 5 percent.
        Me.ProzentZuAbschlag = RP.Rabatt * 100

        Me.StundenAnzahl = 0
        Me.StundenBetrag = 0

        Me.VonLfdZaehlerDirekt = RP.VonPos
        Me.BisLfdZaehlerDirekt = RP.BisPos

    End Sub
    ''' <summary>
    ''' Writes this position into a small-parts entity: the code from the row type, the Kennung,
    ''' prices if requested, texts and flags. Prices are skipped for hierarchy levels, multiplier
    ''' surcharge rows and subcontractor sum rows.
    ''' </summary>
    Public Sub CopyToRegiePosition(ByVal RP As clsKleinteilElementeEntity, ByVal PreisKopieren As Boolean, ByVal LangtextKopieren As Boolean, ByVal KurztextKopieren As Boolean)
        Dim AAKennung As Integer = 0
        Dim EP As Double = Me.EP

        Select Case Zeilentyp
            Case evrovanProjektauftrag.AuftragPositionsarten.Z_Pos
                ' Normal positions get separate codes for alternative (AA) and eventual (AV) rows.
                If Me.Alternativ Then
                    RP.Kennziffer = "AA"
                ElseIf Me.Eventual Then
                    RP.Kennziffer = "AV"
                Else
                    RP.Kennziffer = "AP"
                End If
            Case evrovanProjektauftrag.AuftragPositionsarten.Lohnposition
                RP.Kennziffer = "LP"
            Case evrovanProjektauftrag.AuftragPositionsarten.Lohnzusatzposition
                RP.Kennziffer = "LZ"
            Case evrovanProjektauftrag.AuftragPositionsarten.TextFürAufmaß
                RP.Kennziffer = "TB"
            Case evrovanProjektauftrag.AuftragPositionsarten.MultiplikatorZuschlagszeile
                RP.Kennziffer = "ZU"
                RP.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.MultiplikatorZuschlagszeile
            Case evrovanProjektauftrag.AuftragPositionsarten.SumFremdleistungZeile
                RP.Kennziffer = "ZS"
            Case evrovanProjektauftrag.AuftragPositionsarten.SonderVerkaufZeile
                RP.Kennziffer = "SV"
            Case Else
                ' Row types not listed get a code only when they are hierarchy levels. Otherwise
                ' the existing Kennziffer of the entity stays.
                If Me.IsHierarchiestufe Then
                    RP.Kennziffer = "TR"
                End If
        End Select

        If Me.IsHierarchiestufe Then
            ' Hierarchy levels always get Kennung 10 instead of the position's flag bits.
            RP.Kennung = 10
        Else
            RP.Kennung = Me.Kennung
        End If

        RP.HKZ = Me.HKZ
        RP.BestellNummer = Me.BestellNummer
        RP.Para35AnteilProzent = Me.Para35AnteilProzent

        If PreisKopieren AndAlso (Not Me.IsHierarchiestufe) AndAlso
            Me.Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.MultiplikatorZuschlagszeile AndAlso
            Me.Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.SumFremdleistungZeile Then

            ' With a zero price and a number that is not an internal order number, prices are
            ' loaded from the linked article search record, if one exists. The price-based branch
            ' below is then not used.
            If Me.EP * Me.Multi = 0 AndAlso Not Me.ParentPositionCollection.Projektauftrag.GetInterneBestellnummern.IsInterneBestellnummer(Me.BestellNummer) Then
                If Not DirectCast(RP, ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition).GetArtikelSuchSatz Is Nothing Then
                    RP.ReadFromArtikel(DirectCast(RP, ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition).GetArtikelSuchSatz, DirectCast(RP, ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition).GetArtikelSuchSatz.DateiLinks.colArtikel_Bilder, False, False)
                End If

            Else
                If Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Lohnposition Then
                    RP.EK = Me.EP
                Else
                    ' The purchase price carries the labour part divided by the multiplier, so EK
                    ' × Multi covers both parts. Example: EP 10, labour 6, Multi 1.5 gives EK 14
                    ' and 21 = 15 + 6.
                    RP.EK = Me.EP + Me.LohnEPOhneProzZuschlag / Me.Multi
                End If

                RP.Listenpreis = Me.Verkauf
                ' When the position has both material and labour, the labour part is added to the
                ' list price. Para35Anteil becomes its share. Example: sale 40 and labour 10 give
                ' list price 50 and share 0.2.
                If Me.MaterialEP <> 0 AndAlso Me.LohnEP <> 0 Then
                    RP.Listenpreis += Me.LohnEPOhneProzZuschlag
                    RP.Para35Anteil = Me.LohnEPOhneProzZuschlag / RP.Listenpreis
                End If
                RP.Brutto = RP.Listenpreis


            End If
            ' A still-empty list price is taken from the Regie order's gross-price check for the
            ' linked article.
            If RP.Listenpreis = 0 AndAlso Not DirectCast(RP, ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition).GetArtikelSuchSatz() Is Nothing Then
                RP.Listenpreis = RP.Regieauftrag.Regie_BruttoPreisCheck(CType(DirectCast(RP, ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition).GetArtikelSuchSatz, ArtikelSatzDefinition).ArtikelID, RP.Kennung, RP.Listenpreis, 0, "")
            End If

            ' Labour positions already hold a selling price, so both multipliers are 1 and the
            ' list and purchase prices serve as the two selling prices.
            If Me.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Lohnposition Then
                'wenn das EK schon Verkaufspreis ist,gibt es keinen Zuschlag
                RP.MultiZuschlag = 1
                RP.Multi = 1
                RP.Vk1Direkt = RP.Listenpreis
                RP.Vk2Direkt = RP.EK

            Else
                RP.Multi = Me.Multi
                RP.MultiZuschlag = Me.Multi

                ' A list price whose product with the list multiplier is nonzero but below the
                ' purchase price is replaced by the purchase price as the first selling price.
                If RP.Listenpreis * RP.Regieauftrag.RegieDaten.ListeMulti <> 0 AndAlso RP.Listenpreis * RP.Regieauftrag.RegieDaten.ListeMulti < RP.EK Then
                    RP.Vk1Direkt = RP.EK
                Else
                    RP.Vk1Direkt = RP.Listenpreis
                End If
            End If
            ' Vk2Direkt is set here for every copied price, after either branch above: the unit
            ' price times the multiplier, plus labour for mixed positions.
            RP.Vk2Direkt = Me.EP * Me.Multi

            If Me.MaterialEP <> 0 AndAlso Me.LohnEP <> 0 Then
                RP.Vk2Direkt += Me.LohnEPOhneProzZuschlag
            End If

            ' Both multipliers are then derived back from the selling prices over the purchase
            ' price, unless the purchase price is 0.
            If RP.EK <> 0 Then
                RP.Multi = RP.Vk1 / RP.EK
                RP.MultiZuschlag = RP.Vk2 / RP.EK
            End If

            RP.ProzentZuAbschlag = Me.ProzentZuAbschlag
        End If

        RP.MATCHCODE = Me.MATCHCODE
        RP.ArtikelNummer = Me.ArtikelNummer

        If Not UtilString.IsStringLeer(Me.ZuschlagGruppe) Then
            RP.ZuschlGr = Me.ZuschlagGruppe
        End If
        RP.Lohnminuten = Me.Lohnminuten
        RP.Menge = Me.Menge
        RP.MengenEinheit = Me.Einheit
        If LangtextKopieren Then
            RP.Langtext = Me.Langtext
        End If

        If KurztextKopieren Then
            ' Short texts of up to 40 characters each are copied one to one. Otherwise all three
            ' are joined and re-wrapped at width 40. Only the first three resulting lines are
            ' kept, and missing lines leave the entity's existing fields unchanged.
            If Me.Kurz1.Length <= 40 AndAlso Me.Kurz2.Length <= 40 AndAlso Me.Kurz3.Length <= 40 Then
                RP.Kurz1 = Me.Kurz1
                RP.Kurz2 = Me.Kurz2
                RP.Kurz3 = Me.Kurz3
            Else
                Dim strSTo As String = Me.Kurz1 & " " & Me.Kurz2 & " " & Me.Kurz3

                ' UtilString.FlattenString gets the width 40, the break string and the punctuation
                ' characters listed here. The result is split on vbNewLine, which equals vbCrLf on
                ' Windows.
                strSTo = UtilString.FlattenString(strSTo, 40, vbCrLf, ",.;:-?!")

                Dim strSUm() = Split(strSTo, vbNewLine)

                If strSUm.Length > 0 Then
                    RP.Kurz1 = strSUm(0)
                    If strSUm.Length > 1 Then
                        RP.Kurz2 = strSUm(1)
                        If strSUm.Length > 2 Then
                            RP.Kurz3 = strSUm(2)
                        End If
                    End If
                End If
            End If
        End If

        ' The print-long-text flag comes from bit 64 of Kennung, the same bit
        ' CopyFromRegiePosition sets.
        RP.Langtext_Drucken = (Me.Kennung And 64) = 64
        RP.Alternativ = Me.Alternativ
        RP.Eventual = Me.Eventual

        RP.IsPaketAnfang = Me.IsPaketAnfang
        RP.IsPaketEnde = Me.IsPaketEnde

        If Me.Fixpreis Then AAKennung = AAKennung Or 512
        If Me.Eventual Then AAKennung = AAKennung Or 8
    End Sub

    ''' <summary>
    ''' Order positions are copied with the same copy-option value the CopyFrom overloads use.
    ''' Small-parts entities get prices and both texts. Any other target goes to the base class.
    ''' </summary>
    Public Overrides Sub CopyTo(ByVal Ziel As clsBasePosition)
        Dim APTo As clsBaseAuftragPosition = TryCast(Ziel, clsBaseAuftragPosition)
        If Not APTo Is Nothing Then
            APTo.CopyFromBaseAuftragPosition(Me, CType(3051, ProjektRegieauftrag.Basis.ProjektRegieGlobals.TypPositionKopieroptionen), False)
        ElseIf TypeOf Ziel Is clsKleinteilElementeEntity Then
            CopyToRegiePosition(CType(Ziel, clsKleinteilElementeEntity), True, True, True)
        Else
            MyBase.CopyTo(Ziel)
        End If
    End Sub

    ''' <summary>
    ''' A property is exported only if the base class allows it and it is not AuftragNr, DataRow or
    ''' TempCopy. The array Contains uses the default case-sensitive string equality.
    ''' </summary>
    Public Overrides Function XMLExportProperty(ByVal P As Reflection.PropertyInfo) As Boolean
        If MyBase.XMLExportProperty(P) Then
            If {"AuftragNr", "DataRow", "TempCopy"}.Contains(P.Name) Then
                Return False
            Else
                Return True
            End If
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Delegates with CheckGAEB False and the same copy-option value as CopyTo.
    ''' </summary>
    Public Overrides Sub CopyFrom(ByVal P As clsBasePosition)
        Me.CopyFrom(P, False, CType(3051, ProjektRegieauftrag.Basis.ProjektRegieGlobals.TypPositionKopieroptionen))
    End Sub

    ''' <summary>
    ''' Same as the parameterless form, but the caller chooses CheckGAEB.
    ''' </summary>
    Public Overloads Overridable Sub CopyFrom(ByVal P As clsBasePosition, ByVal CheckGAEB As Boolean)
        Me.CopyFrom(P, CheckGAEB, CType(3051, ProjektRegieauftrag.Basis.ProjektRegieGlobals.TypPositionKopieroptionen))
    End Sub

#End Region

End Class
