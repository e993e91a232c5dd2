' Holds one position's calculation values as Material, Lohn, Fremd and Leiharbeiter amounts, each
' with EK, Aufschlag, Zuschlag and Abschlag parts, plus minute-weighted labour products, VAT
' settings, Skonto and Sonderkosten. Stored values sit in backing fields behind setters that raise
' change notifications, while read-only properties derive sums, shares and per-minute or per-hour
' averages from them on every read. WerteUebertragen copies, adds or subtracts one instance's
' values into another, and Clone builds on it. WerteMultiplizieren and the * operator scale the
' values and then move any two-decimal rounding difference into the largest of Material, Lohn and
' Fremd. VKNetto and SummeBrutto, whose SummeMWST is zero here unless overridden, are the base for
' Skonto and Sonderkosten, which are stored as fractions and read as percentages.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen

''' <summary>
''' The Serializable attribute enables runtime serialization of the fields. XML serialization
''' instead uses the public parameterless constructor and skips the two XmlIgnore properties, so
''' ParentPos has to be set again after loading.
''' </summary>
<Serializable()> Public Class clsKalkulationDetails
    ''' <summary>
    ''' True only when an owning position exists and its Zeilentyp is Gesamtkalkulation. AndAlso
    ''' keeps a missing ParentPos from being dereferenced, so detached details report False.
    ''' </summary>
    Public Overridable ReadOnly Property IsGesamtkalkulation As Boolean
        Get
            Return ParentPos IsNot Nothing AndAlso ParentPos.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Gesamtkalkulation
        End Get
    End Property
    ''' <summary>
    ''' Scales W1 in place by Faktor. Material, Lohn and Fremd are taken to two decimals after
    ''' scaling, while their EK, Aufschlag, Zuschlag and Abschlag parts and the minute and hour
    ''' products stay unrounded. Leiharbeiter values, Skonto, Sonderkosten and the VAT settings are
    ''' left as they are.
    ''' </summary>
    Shared Sub WerteMultiplizieren(W1 As clsKalkulationDetails, Faktor As Double)
        With W1
            ' The unscaled Material, Lohn and Fremd are captured before anything changes. The
            ' target total below is then computed from the original figures rather than from the
            ' already rounded parts.
            Dim MatVorMal = .Material
            Dim LohnVorMal = .Lohn
            Dim FremdVorMal = .Fremd
            .MaterialEK *= Faktor
            .MaterialRohstoffZuschlaege *= Faktor
            .MaterialRohstoffBeschaffungskosten *= Faktor
            .MaterialAufschlag *= Faktor
            .MaterialZuschlag *= Faktor
            .MaterialZuschlagEK *= Faktor
            .MaterialAbschlag *= Faktor
            .MaterialAbschlagEK *= Faktor
            ' Rounded right after scaling. The three rounded results need not add up to the
            ' rounded scaled total, and the block at the end corrects for that.
            .Material = UtilDouble.SetNachkomma(.Material * Faktor, 2)
            .LohnNetto *= Faktor
            .LohnEK *= Faktor
            .LohnAufschlag *= Faktor
            .LohnZuschlag *= Faktor
            .LohnZuschlagEK *= Faktor
            .LohnAbschlag *= Faktor
            .LohnAbschlagEK *= Faktor
            .Lohn = UtilDouble.SetNachkomma(.Lohn * Faktor, 2)
            ' The minute, hour, overhead and Arbeitswerte figures scale with the amounts, so
            ' per-minute averages such as PreisProLohnminuteSchnitt stay unchanged after scaling.
            .LohnMinuten *= Faktor
            .LohnMinutenMalPreisProLohnminute *= Faktor
            .LohnMinutenMalLohnEK *= Faktor
            .LohnMinutenMalLohngeb *= Faktor
            .LohnMinutenMalLohnNetto *= Faktor
            .GemeinkostenMalLohnminuten *= Faktor
            .LohngebKostenMalLohnminuten *= Faktor
            .LohnStunden *= Faktor
            .LohnStundenPreis *= Faktor
            .LohnGemeinKosten *= Faktor
            .LohngebKostenEUR *= Faktor
            .ArbeitswerteAnzahl *= Faktor
            .ArbeitswerteMinuten *= Faktor
            .Ausloese *= Faktor
            .FremdEK *= Faktor
            .FremdAufschlag *= Faktor
            .FremdZuschlag *= Faktor
            .FremdZuschlagEK *= Faktor
            .FremdAbschlag *= Faktor
            .FremdAbschlagEK *= Faktor
            .Fremd = UtilDouble.SetNachkomma(.Fremd * Faktor, 2)
            .EURAbschlag *= Faktor
            .EURZuschlag *= Faktor
            Dim SumSoll As Double
            ' Target total: the original Lohn+Material+Fremd, scaled as one figure and taken to
            ' two decimals. Example: 1.00 each with Faktor 1/3 gives 0.33 each, 0.99 in all, but
            ' SumSoll is 1.00, which leaves 0.01 to distribute.
            SumSoll = UtilDouble.SetNachkomma((LohnVorMal + MatVorMal + FremdVorMal) * Faktor, 2)
            ' The whole difference goes to the largest of the three amounts. Material wins ties
            ' with Lohn and Fremd, and Fremd wins a tie between Lohn and Fremd. In the 1.00 and
            ' 1/3 example all three are 0.33, so Material gets the 0.01: MaterialAufschlag rises
            ' by 0.01 and Material becomes 0.34.
            If SumSoll<>.Lohn + .Fremd + .Material Then 'Rundungsfehler ausgleichen
                If .Material >= .Lohn Then
                    If .Material >= .Fremd Then
                        ' The Aufschlag is adjusted before the amount itself. Once Material has
                        ' been changed, the difference in the next line's formula would already be
                        ' zero.
                        .MaterialAufschlag = .MaterialAufschlag + SumSoll - (.Lohn + .Fremd + .Material)
                        .Material = .Material + SumSoll - (.Lohn + .Fremd + .Material)
                    Else
                        ' Fremd is strictly larger than Material here. The correction is booked on
                        ' FremdAufschlag first, for the same ordering reason as in the Material
                        ' branch.
                        .FremdAufschlag = .FremdAufschlag + SumSoll - (.Lohn + .Fremd + .Material)
                        .Fremd = .Fremd + SumSoll - (.Lohn + .Fremd + .Material)
                    End If
                Else
                    ' Strictly greater. When Lohn equals Fremd, the correction goes to Fremd in
                    ' the Else branch.
                    If .Lohn > .Fremd Then
                        .LohnAufschlag = .LohnAufschlag + SumSoll - (.Lohn + .Fremd + .Material)
                        .Lohn = .Lohn + SumSoll - (.Lohn + .Fremd + .Material)
                    Else
                        .FremdAufschlag = .FremdAufschlag + SumSoll - (.Lohn + .Fremd + .Material)
                        .Fremd = .Fremd + SumSoll - (.Lohn + .Fremd + .Material)
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' The owning position, set by the parameterized constructor. Because of XmlIgnore it is
    ''' Nothing after XML deserialization until it is assigned. This makes IsGesamtkalkulation False
    ''' and stops LohnEKSchnitt from falling back to the parent's average.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Public Overridable Property ParentPos As clsBaseProjektRegiePosition
    ''' <summary>The final-invoice total line whose VAT is printed; the line sets it when it is recalculated. Not written to XML.</summary>
    <Xml.Serialization.XmlIgnore()> Public Property ManuellerRechAbschluss_MWSTAusgabe As clsBaseProjektRegiePosition
    ''' <summary>
    ''' An entered Skonto held as a fraction with four decimals, for example 0.025 for 2.5 percent.
    ''' Nothing means none was entered, and the getters then use dblSkonto.
    ''' </summary>
    Private dblEingabeSkontoProzent? As Double = Nothing
    ''' <summary>
    ''' Reads the entered value if there is one, otherwise the dblSkonto fraction. Both paths are
    ''' multiplied by 100 and taken to two decimals, so a stored 0.025 reads as 2.5.
    ''' </summary>
    Public Overridable Property EingabeSkontoProzent() As Double
        Get
            If dblEingabeSkontoProzent.HasValue = False Then
                Return UtilDouble.SetNachkomma(dblSkonto * 100.0, 2)
            Else
                Return UtilDouble.SetNachkomma(dblEingabeSkontoProzent * 100.0, 2)
            End If
        End Get
        Set(ByVal value As Double)
            ' Stored as a fraction, so entering 3 keeps 0.03. Every Double and Integer property is
            ' then announced again, because SkontoProzent and SkontoBetrag depend on this value.
            dblEingabeSkontoProzent = CDbl(UtilDouble.SetNachkomma(value / 100.0, 4))
            NotifyAllNumericPropertiesChanged()
        End Set
    End Property
    Private dblSkonto As Double
    ''' <summary>
    ''' The getter prefers the entered value and uses the dblSkonto fraction only when nothing was
    ''' entered. The setter writes dblSkonto only. Once EingabeSkontoProzent has a value, assigning
    ''' here changes the stored fraction but not what the getter returns.
    ''' </summary>
    Public Property SkontoProzent() As Double
        Get
            If dblEingabeSkontoProzent.HasValue = False Then
                Return UtilDouble.SetNachkomma(dblSkonto * 100.0, 2)
            Else
                ' This path is not taken to two decimals, unlike the branch above and
                ' EingabeSkontoProzent.
                Return dblEingabeSkontoProzent * 100
            End If
        End Get
        Set(ByVal value As Double)
            dblSkonto = (UtilDouble.SetNachkomma(value / 100, 4))
            NotifyAllNumericPropertiesChanged()
        End Set
    End Property
    ''' <summary>
    ''' The Skonto amount is the effective percentage applied to SummeBrutto, taken to two decimals.
    ''' Example: 2.5 percent of 1000 gives 25.00. Assigning an amount converts it back into an
    ''' entered percentage.
    ''' </summary>
    Public Property SkontoBetrag As Double
        Get
            Return UtilDouble.SetNachkomma((SkontoProzent / 100) * SummeBrutto, 2)
        End Get
        Set(value As Double)
            ' A zero gross total gives no percentage, so the assignment is dropped and the stored
            ' percentage stays as it was. Example: SummeBrutto 1000 and an assigned 25 gives 2.5,
            ' which EingabeSkontoProzent stores as 0.025. Reading back gives 25.00.
            If SummeBrutto<>0 Then
                EingabeSkontoProzent = UtilDouble.SetNachkomma((value / SummeBrutto) * 100, 4)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Derived from the stored percentage on every read, so the amount follows changes to
    ''' SummeBrutto. Example: 1.5 percent of 2000 gives 30.00.
    ''' </summary>
    Public Overridable Property Sonderkosten As Double
        Get
            Return UtilDouble.SetNachkomma(SummeBrutto * SonderkostenProzent / 100, 2)
        End Get
        Set(value As Double)
            ' The amount is turned straight into a fraction of SummeBrutto with four decimals. For
            ' example, 30 of 2000 stores 0.015. A zero gross total resets the fraction to 0
            ' instead of dividing by zero.
            If SummeBrutto <> 0 Then
                dblSonderkostenProzent = (UtilDouble.SetNachkomma(value / SummeBrutto, 4))
            Else
                dblSonderkostenProzent = 0
            End If
            NotifyAllNumericPropertiesChanged()
        End Set
    End Property
    ''' <summary>
    ''' The Sonderkosten share as a fraction, for example 0.015. It is written by both Sonderkosten
    ''' setters and exposed ×100 by SonderkostenProzent.
    ''' </summary>
    Private dblSonderkostenProzent As Double
    ''' <summary>
    ''' Exposes the fraction as a percentage with two decimals, so 0.015 reads as 1.5. The setter
    ''' divides by 100 and keeps four decimals.
    ''' </summary>
    Public Overridable Property SonderkostenProzent As Double
        Get
            Return UtilDouble.SetNachkomma(dblSonderkostenProzent * 100, 2)
        End Get
        Set(value As Double)
            dblSonderkostenProzent = (UtilDouble.SetNachkomma(value / 100, 4))
            NotifyAllNumericPropertiesChanged()
        End Set
    End Property
    ''' <summary>
    ''' Applies the same transfer to three detail sets of the two positions: KalkDetails and element
    ''' 0 of KalkDetailsAlternativ and KalkDetailsEventual. All three use the default rounding and
    ''' Übernehmen flags.
    ''' </summary>
    Shared Sub WerteUebertragen(Ziel As clsBaseProjektRegiePosition, Quell As clsBaseProjektRegiePosition, Modus As TypKalkWerteUebertragenModus)
        WerteUebertragen(Ziel.KalkDetails, Quell.KalkDetails, Modus)
        WerteUebertragen(Ziel.KalkDetailsAlternativ(0), Quell.KalkDetailsAlternativ(0), Modus)
        WerteUebertragen(Ziel.KalkDetailsEventual(0), Quell.KalkDetailsEventual(0), Modus)
    End Sub
    ''' <summary>
    ''' Transfers values from Quell into Ziel according to Modus: GleichSetzen overwrites, Addieren
    ''' adds, Subtrahieren subtracts. The three Übernehmen flags choose the Fremd, Lohn and Material
    ''' groups. The EUR adjustments are always included. Leiharbeiter values, the KalkLaut flags and
    ''' the detail-display flags are not transferred in any mode.
    ''' </summary>
    Shared Sub WerteUebertragen(Ziel As clsKalkulationDetails,
                                Quell As clsKalkulationDetails,
                                Modus As TypKalkWerteUebertragenModus,
                                Optional MaterialRunden As Boolean = True,
                                Optional LohnRunden As Boolean = False,
                                Optional MaterialÜbernehmen As Boolean = True,
                                Optional LohnÜbernehmen As Boolean = True,
                                Optional FremdÜbernehmen As Boolean = True)
        With Ziel
            ' VAT type, rate and ID are taken over before the mode is checked. Every mode,
            ' including Addieren, Subtrahieren and a Modus matching no branch, overwrites the
            ' target's VAT settings.
            .MWSTArt = Quell.MWSTArt 'Rechnung mit oder ohne MWST
            .MWSTSatz = Quell.MWSTSatz
            .MWSTID = Quell.MWSTID
            ' Overwrite mode, used by Clone. It is the only mode that carries Skonto, Sonderkosten
            ' and the two PreisProLohnminute overhead products.
            If Modus = TypKalkWerteUebertragenModus.GleichSetzen Then
                ' Reads the source's effective Skonto, which is the entered value if present, and
                ' writes it into the target's dblSkonto. An entered value already on the target
                ' keeps precedence in the target's getter.
                .SkontoProzent = Quell.SkontoProzent
                .SonderkostenProzent = Quell.SonderkostenProzent
                If FremdÜbernehmen = True Then
                    ' The Fremd amount is rounded under MaterialRunden, not under a flag of its
                    ' own. IIf evaluates both alternatives and returns Object, which is converted
                    ' back to Double on assignment.
                    .Fremd = IIf(MaterialRunden, UtilDouble.SetNachkomma(Quell.Fremd, 2), Quell.Fremd)
                    .FremdAbschlag = Quell.FremdAbschlag
                    .FremdAbschlagEK = Quell.FremdAbschlagEK
                    .FremdAufschlag = Quell.FremdAufschlag
                    .FremdEK = Quell.FremdEK
                    .FremdZuschlag = Quell.FremdZuschlag
                    .FremdZuschlagEK = Quell.FremdZuschlagEK
                End If
                If LohnÜbernehmen Then
                    .LohnNetto = Quell.LohnNetto
                    ' LohnRunden defaults to False, so Lohn is copied with full precision unless
                    ' the caller asks for two decimals.
                    .Lohn = IIf(LohnRunden, UtilDouble.SetNachkomma(Quell.Lohn, 2), Quell.Lohn)
                    .LohnEK = Quell.LohnEK
                    .LohnAbschlag = Quell.LohnAbschlag
                    .LohnAbschlagEK = Quell.LohnAbschlagEK
                    .LohnAufschlag = Quell.LohnAufschlag
                    .LohnZuschlag = Quell.LohnZuschlag
                    .LohnZuschlagEK = Quell.LohnZuschlagEK

                    ' The minute-weighted products are copied together with LohnMinuten. The
                    ' Schnitt properties divide one by the other, so copying one without the other
                    ' would change the averages.
                    .LohnMinuten = Quell.LohnMinuten
                    .LohngebKostenEUR = Quell.LohngebKostenEUR
                    .LohnMinutenMalPreisProLohnminute = Quell.LohnMinutenMalPreisProLohnminute
                    .LohnMinutenMalLohnEK = Quell.LohnMinutenMalLohnEK
                    .LohnMinutenMalLohngeb = Quell.LohnMinutenMalLohngeb
                    .LohnMinutenMalLohnNetto = Quell.LohnMinutenMalLohnNetto
                    .GemeinkostenMalLohnminuten = Quell.GemeinkostenMalLohnminuten
                    ' These two PreisProLohnminute products are copied only in this mode. Addieren
                    ' and Subtrahieren leave them as they are on the target.
                    .GemeinkostenMalPreisProLohnminute = Quell.GemeinkostenMalPreisProLohnminute
                    .LohngebKostenMalLohnminuten = Quell.LohngebKostenMalLohnminuten
                    .LohngebKostenMalPreisProLohnminute = Quell.LohngebKostenMalPreisProLohnminute

                    .LohnGemeinKosten = Quell.LohnGemeinKosten
                    .LohnStunden = Quell.LohnStunden
                    .LohnStundenPreis = Quell.LohnStundenPreis

                    .Ausloese = Quell.Ausloese
                    .ArbeitswerteMinuten = Quell.ArbeitswerteMinuten
                    .ArbeitswerteAnzahl = Quell.ArbeitswerteAnzahl

                End If
                If MaterialÜbernehmen Then
                    ' Rounded to two decimals by default, since MaterialRunden is True. This is
                    ' the same flag that governs Fremd above.
                    .Material = IIf(MaterialRunden, UtilDouble.SetNachkomma(Quell.Material, 2), Quell.Material)
                    .MaterialEK = Quell.MaterialEK
                    .MaterialRohstoffZuschlaege = Quell.MaterialRohstoffZuschlaege
                    .MaterialRohstoffBeschaffungskosten = Quell.MaterialRohstoffBeschaffungskosten
                    .MaterialAbschlag = Quell.MaterialAbschlag
                    .MaterialAbschlagEK = Quell.MaterialAbschlagEK
                    .MaterialAufschlag = Quell.MaterialAufschlag
                    .MaterialZuschlag = Quell.MaterialZuschlag
                    .MaterialZuschlagEK = Quell.MaterialZuschlagEK
                End If
                ' The EUR adjustments are copied regardless of the Übernehmen flags.
                .EURAbschlag = Quell.EURAbschlag
                .EURZuschlag = Quell.EURZuschlag
            Else
                ' Adds the source onto the target, group by group, under the same Übernehmen
                ' flags. Skonto and Sonderkosten stay as they are on the target. Only the Fremd
                ' amount is rounded, under MaterialRunden, while Material and Lohn are added
                ' unrounded.
                If Modus = TypKalkWerteUebertragenModus.Addieren Then
                    If FremdÜbernehmen = True Then
                        .Fremd += IIf(MaterialRunden, UtilDouble.SetNachkomma(Quell.Fremd, 2), Quell.Fremd)
                        .FremdAbschlag += Quell.FremdAbschlag
                        .FremdAbschlagEK += Quell.FremdAbschlagEK
                        .FremdAufschlag += Quell.FremdAufschlag
                        .FremdEK += Quell.FremdEK
                        .FremdZuschlag += Quell.FremdZuschlag
                        .FremdZuschlagEK += Quell.FremdZuschlagEK
                    End If
                    If LohnÜbernehmen Then
                        ' Sums and minute-weighted products add up correctly. The averages derived
                        ' from them, such as LohnEKSchnitt, then become averages weighted by
                        ' minutes over both sources.
                        .LohnNetto += Quell.LohnNetto
                        .Lohn += Quell.Lohn
                        .LohnEK += Quell.LohnEK
                        .LohnAbschlag += Quell.LohnAbschlag
                        .LohnAbschlagEK += Quell.LohnAbschlagEK
                        .LohnAufschlag += Quell.LohnAufschlag
                        .LohnZuschlag += Quell.LohnZuschlag
                        .LohnZuschlagEK += Quell.LohnZuschlagEK

                        .LohnMinuten += Quell.LohnMinuten
                        .LohnMinutenMalPreisProLohnminute += Quell.LohnMinutenMalPreisProLohnminute
                        .LohnMinutenMalLohnEK += Quell.LohnMinutenMalLohnEK
                        .LohnMinutenMalLohngeb += Quell.LohnMinutenMalLohngeb
                        .LohnMinutenMalLohnNetto += Quell.LohnMinutenMalLohnNetto
                        .GemeinkostenMalLohnminuten += Quell.GemeinkostenMalLohnminuten
                        .LohngebKostenMalLohnminuten += Quell.LohngebKostenMalLohnminuten


                        .LohnGemeinKosten += Quell.LohnGemeinKosten

                        .LohnStunden += Quell.LohnStunden
                        ' The hourly rate is added like the other Lohn values, so
                        ' LohnStundenPreisSchnitt divides the summed rate by the summed hours.
                        .LohnStundenPreis += Quell.LohnStundenPreis
                        .Ausloese += Quell.Ausloese
                        .LohngebKostenEUR += Quell.LohngebKostenEUR
                        .ArbeitswerteMinuten += Quell.ArbeitswerteMinuten
                        .ArbeitswerteAnzahl += Quell.ArbeitswerteAnzahl
                    End If
                    If MaterialÜbernehmen Then
                        .Material += Quell.Material
                        .MaterialEK += Quell.MaterialEK
                        .MaterialRohstoffZuschlaege += Quell.MaterialRohstoffZuschlaege
                        .MaterialRohstoffBeschaffungskosten += Quell.MaterialRohstoffBeschaffungskosten
                        .MaterialAbschlag += Quell.MaterialAbschlag
                        .MaterialAbschlagEK += Quell.MaterialAbschlagEK
                        .MaterialAufschlag += Quell.MaterialAufschlag
                        .MaterialZuschlag += Quell.MaterialZuschlag
                        .MaterialZuschlagEK += Quell.MaterialZuschlagEK
                    End If
                    .EURAbschlag += Quell.EURAbschlag
                    .EURZuschlag += Quell.EURZuschlag
                Else
                    ' Mirror of Addieren with subtraction, under the same flags and rounding. Any
                    ' other Modus value changes nothing beyond the VAT fields copied at the top.
                    If Modus = TypKalkWerteUebertragenModus.Subtrahieren Then
                        If FremdÜbernehmen Then
                            .Fremd -= IIf(MaterialRunden, UtilDouble.SetNachkomma(Quell.Fremd, 2), Quell.Fremd)
                            .FremdAbschlag -= Quell.FremdAbschlag
                            .FremdAbschlagEK -= Quell.FremdAbschlagEK
                            .FremdAufschlag -= Quell.FremdAufschlag
                            .FremdEK -= Quell.FremdEK
                            .FremdZuschlag -= Quell.FremdZuschlag
                            .FremdZuschlagEK -= Quell.FremdZuschlagEK
                        End If
                        If LohnÜbernehmen Then
                            .LohnNetto -= Quell.LohnNetto
                            .Lohn -= Quell.Lohn
                            .LohnEK -= Quell.LohnEK
                            .LohnAbschlag -= Quell.LohnAbschlag
                            .LohnAbschlagEK -= Quell.LohnAbschlagEK
                            .LohnAufschlag -= Quell.LohnAufschlag
                            .LohnZuschlag -= Quell.LohnZuschlag
                            .LohnZuschlagEK -= Quell.LohnZuschlagEK

                            ' Subtracting minutes and the matching weighted products together
                            ' keeps the remaining averages consistent. If LohnMinuten reaches 0,
                            ' the Schnitt properties fall back to their zero handling.
                            .LohnMinuten -= Quell.LohnMinuten
                            .LohnMinutenMalPreisProLohnminute -= Quell.LohnMinutenMalPreisProLohnminute
                            .LohnMinutenMalLohnEK -= Quell.LohnMinutenMalLohnEK
                            .LohnMinutenMalLohngeb -= Quell.LohnMinutenMalLohngeb
                            .LohnMinutenMalLohnNetto -= Quell.LohnMinutenMalLohnNetto
                            .GemeinkostenMalLohnminuten -= Quell.GemeinkostenMalLohnminuten
                            .LohngebKostenMalLohnminuten -= Quell.LohngebKostenMalLohnminuten
                            .LohnGemeinKosten -= Quell.LohnGemeinKosten
                            .LohngebKostenEUR -= Quell.LohngebKostenEUR

                            .LohnStunden -= Quell.LohnStunden
                            .LohnStundenPreis -= Quell.LohnStundenPreis
                            .Ausloese -= Quell.Ausloese

                            .ArbeitswerteMinuten -= Quell.ArbeitswerteMinuten
                            .ArbeitswerteAnzahl -= Quell.ArbeitswerteAnzahl

                        End If
                        If MaterialÜbernehmen Then
                            .Material -= Quell.Material
                            .MaterialEK -= Quell.MaterialEK
                            .MaterialRohstoffZuschlaege -= Quell.MaterialRohstoffZuschlaege
                            .MaterialRohstoffBeschaffungskosten -= Quell.MaterialRohstoffBeschaffungskosten
                            .MaterialAbschlag -= Quell.MaterialAbschlag
                            .MaterialAbschlagEK -= Quell.MaterialAbschlagEK
                            .MaterialAufschlag -= Quell.MaterialAufschlag
                            .MaterialZuschlag -= Quell.MaterialZuschlag
                            .MaterialZuschlagEK -= Quell.MaterialZuschlagEK
                        End If
                        ' The EUR adjustments are subtracted regardless of the Übernehmen flags.
                        .EURAbschlag -= Quell.EURAbschlag
                        .EURZuschlag -= Quell.EURZuschlag
                    End If
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Numbering starts at 1. A Modus of 0 matches none of the branches in WerteUebertragen, and
    ''' only the VAT fields are copied.
    ''' </summary>
    Enum TypKalkWerteUebertragenModus
        GleichSetzen = 1
        Addieren = 2
        Subtrahieren = 3
    End Enum
    ''' <summary>
    ''' Creates a new clsKalkulationDetails with the same ParentPos and fills it through
    ''' WerteUebertragen in GleichSetzen with default flags. Material and Fremd therefore arrive
    ''' with two decimals and Lohn at full precision. Leiharbeiter values, the KalkLaut and display
    ''' flags, the entered Skonto field and ManuellerRechAbschluss_MWSTAusgabe are not carried over.
    ''' Unless a derived class overrides it, the result is the base type.
    ''' </summary>
    Public Overridable Function Clone() As clsKalkulationDetails
        Dim Res As New clsKalkulationDetails(MWSTID, ParentPos)
        WerteUebertragen(Res, Me, TypKalkWerteUebertragenModus.GleichSetzen)
        Return Res
    End Function
    ''' <summary>
    ''' Scales a clone, so W1 itself is unchanged. The rounding correction works as in
    ''' WerteMultiplizieren. The set of scaled fields differs, though: MaterialRohstoff values,
    ''' EURZuschlag, EURAbschlag, LohnMinutenMalLohngeb, GemeinkostenMalLohnminuten and
    ''' LohngebKostenMalLohnminuten keep their cloned values, while the two PreisProLohnminute
    ''' overhead products are scaled.
    ''' </summary>
    Public Shared Operator *(W1 As clsKalkulationDetails, Faktor As Double)
        Dim Res = W1.Clone
        With Res
            ' Captured from the clone, whose Material and Fremd are already at two decimals from
            ' Clone. SumSoll is based on those values.
            Dim MatVorMal = .Material
            Dim LohnVorMal = .Lohn
            Dim FremdVorMal = .Fremd
            .MaterialEK *= Faktor
            .MaterialAufschlag *= Faktor
            .MaterialZuschlag *= Faktor
            .MaterialZuschlagEK *= Faktor
            .MaterialAbschlag *= Faktor
            .MaterialAbschlagEK *= Faktor
            .Material = UtilDouble.SetNachkomma(.Material * Faktor, 2)
            .LohnNetto *= Faktor
            .LohnEK *= Faktor
            .LohnAufschlag *= Faktor
            .LohnZuschlag *= Faktor
            .LohnZuschlagEK *= Faktor
            .LohnAbschlag *= Faktor
            .LohnAbschlagEK *= Faktor
            .Lohn = UtilDouble.SetNachkomma(.Lohn * Faktor, 2)
            .LohnMinuten *= Faktor
            .LohnMinutenMalPreisProLohnminute *= Faktor
            .LohnMinutenMalLohnEK *= Faktor
            .LohnMinutenMalLohnNetto *= Faktor
            .GemeinkostenMalPreisProLohnminute *= Faktor
            .LohngebKostenMalPreisProLohnminute *= Faktor
            .LohnStunden *= Faktor
            .LohnStundenPreis *= Faktor
            .LohnGemeinKosten *= Faktor
            .LohngebKostenEUR *= Faktor
            .ArbeitswerteMinuten *= Faktor
            .ArbeitswerteAnzahl *= Faktor
            .Ausloese *= Faktor
            .FremdEK *= Faktor
            .FremdAufschlag *= Faktor
            .FremdZuschlag *= Faktor
            .FremdZuschlagEK *= Faktor
            .FremdAbschlag *= Faktor
            .FremdAbschlagEK *= Faktor
            .Fremd = UtilDouble.SetNachkomma(.Fremd * Faktor, 2)
            Dim SumSoll As Double
            ' Target total from the cloned amounts, scaled and taken to two decimals. Any
            ' difference from the three rounded parts goes to the largest part, with the same tie
            ' rules and the same Aufschlag-first order as in WerteMultiplizieren.
            SumSoll = UtilDouble.SetNachkomma((LohnVorMal + MatVorMal + FremdVorMal) * Faktor, 2)
            If SumSoll<>.Lohn + .Fremd + .Material Then 'Rundungsfehler ausgleichen
                If .Material >= .Lohn Then
                    If .Material >= .Fremd Then
                        .MaterialAufschlag = .MaterialAufschlag + SumSoll - (.Lohn + .Fremd + .Material)
                        .Material = .Material + SumSoll - (.Lohn + .Fremd + .Material)
                    Else
                        .FremdAufschlag = .FremdAufschlag + SumSoll - (.Lohn + .Fremd + .Material)
                        .Fremd = .Fremd + SumSoll - (.Lohn + .Fremd + .Material)
                    End If
                Else
                    If .Lohn > .Fremd Then
                        .LohnAufschlag = .LohnAufschlag + SumSoll - (.Lohn + .Fremd + .Material)
                        .Lohn = .Lohn + SumSoll - (.Lohn + .Fremd + .Material)
                    Else
                        .FremdAufschlag = .FremdAufschlag + SumSoll - (.Lohn + .Fremd + .Material)
                        .Fremd = .Fremd + SumSoll - (.Lohn + .Fremd + .Material)
                    End If
                End If
            End If
        End With
        Return Res
    End Operator

    ''' <summary>
    ''' The VAT rate as a fraction, for example 0.19. VKNetto divides by 1 + MWSTSatz, and
    ''' MWSTSatzProzent multiplies by 100.
    ''' </summary>
    Public Overridable Property MWSTSatz As Double
        Get
            Return dblMWSTSatz
        End Get
        Set(ByVal value As Double)
            dblMWSTSatz = value
            PropertyChanged("MWSTSatz")
        End Set
    End Property
    Protected dblMWSTSatz As Double = 0
    ''' <summary>
    ''' die ganzen Zahl z.B. 19%
    ''' </summary>
    ''' <value></value>
    Public ReadOnly Property MWSTSatzProzent As Double
        Get
            Return MWSTSatz * 100.0
        End Get
    End Property
    ''' <summary>
    ''' Being a Byte, this property is not among those announced by
    ''' NotifyAllNumericPropertiesChanged, which picks only Double and Integer properties.
    ''' </summary>
    Public Property MWSTID() As Byte
        Get
            Return dblMWSTID
        End Get
        Set(ByVal value As Byte)
            dblMWSTID = value
            PropertyChanged("MWSTID")
        End Set
    End Property
    Protected dblMWSTID As Byte = 0
    ''' <summary>
    ''' Menge and Aufmass exclude each other. Setting one to True clears the other. Setting False
    ''' clears nothing.
    ''' </summary>
    Public Property KalkLautMenge As Boolean
        Get
            Return blnKalkLautMenge
        End Get
        Set(ByVal value As Boolean)
            blnKalkLautMenge = value
            ' Only True triggers the clearing, and it assigns False. The paired setter therefore
            ' does not call back here, and the recursion stops after one step.
            If value = True Then KalkLautAufmass = False
            PropertyChanged("KalkLautMenge", False)
        End Set
    End Property
    Public Property KalkLautAufmass As Boolean
        Get
            Return blnKalkLautAufmass
        End Get
        Set(ByVal value As Boolean)
            ' Setting Aufmass to True clears Menge. In Init, Aufmass is assigned first, so if both
            ' arguments are True, the later Menge assignment wins.
            blnKalkLautAufmass = value
            If value = True Then KalkLautMenge = False
            PropertyChanged("KalkLautAufmass", False)
        End Set
    End Property
    Protected blnKalkLautAufmass As Boolean
    Protected blnKalkLautMenge As Boolean
    ''' <summary>
    ''' Lieferschein overrides both other modes: True clears Menge and Aufmass. Setting Menge or
    ''' Aufmass to True does not clear Lieferschein, so Lieferschein can stay True alongside one of
    ''' them.
    ''' </summary>
    Public Property KalkLautLieferschein As Boolean
        Get
            Return blnKalkLautLieferschein
        End Get
        Set(ByVal value As Boolean)
            blnKalkLautLieferschein = value
            If value = True Then
                KalkLautMenge = False
                KalkLautAufmass = False
            End If
            PropertyChanged("KalkLautLieferschein", False)
        End Set
    End Property
    Protected blnKalkLautLieferschein As Boolean
    Public Property ZuschlagDetailsAnzeigen As Boolean
        Get
            Return blnZuschlagDetailsAnzeigen
        End Get
        Set(ByVal value As Boolean)
            blnZuschlagDetailsAnzeigen = value
            PropertyChanged("ZuschlagDetailsAnzeigen")
        End Set
    End Property
    Protected blnZuschlagDetailsAnzeigen As Boolean
    Public Property AbschlagDetailsAnzeigen As Boolean
        Get
            Return blnAbschlagDetailsAnzeigen
        End Get
        Set(ByVal value As Boolean)
            blnAbschlagDetailsAnzeigen = value
            PropertyChanged("AbschlagDetailsAnzeigen")
        End Set
    End Property
    Protected blnAbschlagDetailsAnzeigen As Boolean

    ''' <summary>
    ''' Adds the raw amounts and both EUR adjustments. Summe, by contrast, rounds each part to two
    ''' decimals and leaves the EUR adjustments out.
    ''' </summary>
    Public ReadOnly Property Gesamt As Double
        Get
            Return Material + Lohn + Fremd + Leiharbeiter + EURZuschlag + EURAbschlag
        End Get
    End Property
    ''' <summary>
    ''' In der GUI sollen wir festlgen, ob es angezeigt werden soll
    ''' </summary>
    ''' <value></value>
    Public ReadOnly Property EURZuAbschlagNichtVorhanden As Boolean
        Get
            Return EURZuAbschlagVorhanden = False
        End Get
    End Property
    ''' <summary>
    ''' In der GUI sollen wir festlgen, ob es angezeigt werden soll
    ''' </summary>
    ''' <value></value>
    Public ReadOnly Property EURZuAbschlagVorhanden As Boolean
        Get
            ' True as soon as either adjustment is non-zero. The two EUR setters announce this
            ' flag and its negation so the view can update.
            Return EURZuschlag <> 0 OrElse EURAbschlag <> 0.0
        End Get
    End Property
    ''' <summary>
    ''' Also announces both EURZuAbschlag flags, because they are derived from this value.
    ''' </summary>
    Public Property EURZuschlag As Double
        Get
            Return dblEURZuschlag
        End Get
        Set(ByVal value As Double)
            dblEURZuschlag = value
            PropertyChanged("EURZuschlag", False)
            PropertyChanged("EURZuAbschlagVorhanden", False)
            PropertyChanged("EURZuAbschlagNichtVorhanden", False)
        End Set
    End Property
    Protected dblEURZuschlag As Double
    ''' <summary>
    ''' Like EURZuschlag, this also announces both EURZuAbschlag flags.
    ''' </summary>
    Public Property EURAbschlag As Double
        Get
            Return dblEURAbschlag
        End Get
        Set(ByVal value As Double)
            dblEURAbschlag = value
            PropertyChanged("EURAbschlag", False)
            PropertyChanged("EURZuAbschlagVorhanden", False)
            PropertyChanged("EURZuAbschlagNichtVorhanden", False)
        End Set
    End Property
    Protected dblEURAbschlag As Double

    Public Property MaterialEK() As Double
        Get
            Return dblMaterialEK
        End Get
        Set(ByVal value As Double)
            ' Also announces SummeEK and ProzentMaterialEK, since both are derived from
            ' MaterialEK.
            dblMaterialEK = value
            PropertyChanged("MaterialEK", False)
            PropertyChanged("SummeEK", False)
            PropertyChanged("ProzentMaterialEK", False)
        End Set
    End Property
    Protected dblMaterialEK As Double

    ''' <summary>
    ''' Setting either Rohstoff value announces both Rohstoff names together with SummeEK and
    ''' ProzentMaterialEK.
    ''' </summary>
    Public Property MaterialRohstoffBeschaffungskosten() As Double
        Get
            Return dblMaterialRohstoffBeschaffungskosten
        End Get
        Set(ByVal value As Double)
            dblMaterialRohstoffBeschaffungskosten = value
            PropertyChanged("MaterialRohstoffZuschlaege", False)
            PropertyChanged("MaterialRohstoffBeschaffungskosten", False)
            PropertyChanged("SummeEK", False)
            PropertyChanged("ProzentMaterialEK", False)
        End Set
    End Property
    Protected dblMaterialRohstoffBeschaffungskosten As Double

    Public Property MaterialRohstoffZuschlaege() As Double
        Get
            Return dblMaterialRohstoffZuschlaege
        End Get
        Set(ByVal value As Double)
            dblMaterialRohstoffZuschlaege = value
            PropertyChanged("MaterialRohstoffZuschlaege", False)
            PropertyChanged("MaterialRohstoffBeschaffungskosten", False)
            PropertyChanged("SummeEK", False)
            PropertyChanged("ProzentMaterialEK", False)
        End Set
    End Property
    Protected dblMaterialRohstoffZuschlaege As Double
    Public Overridable Property Material() As Double
        Get
            Return dblMaterial
        End Get
        Set(ByVal value As Double)
            ' The Material setter announces itself and KalkDetails.
            dblMaterial = value
            PropertyChanged("Material", False)
            PropertyChanged("KalkDetails", False)
        End Set
    End Property
    Protected dblMaterial As Double
    ''' <summary>
    ''' The stored Zuschlag and Abschlag are added as they are, so the sign held in MaterialAbschlag
    ''' decides whether it lowers the result.
    ''' </summary>
    Public ReadOnly Property MaterialZuAbschlag As Double
        Get
            Return MaterialZuschlag + MaterialAbschlag
        End Get
    End Property
    Public Function MaterialZuAbschlagEK() As Double
        Return MaterialZuschlagEK + MaterialAbschlagEK
    End Function
    ''' <summary>
    ''' Returns Z as a fraction of N, not multiplied by 100, and 0 when N is 0. Example: 30 of 120
    ''' gives 0.25. Every Prozent property in this class uses it, so they all read 0 instead of
    ''' failing when their total is zero.
    ''' </summary>
    Private Overloads Function SaveCalcProzent(Z As Double, N As Double) As Double
        If N<>0 Then
            Return Z / N
        End If
        Return 0
    End Function
    ''' <summary>
    ''' The share of MaterialEK in SummeEK. Example: MaterialEK 200 with SummeEK 800 gives 0.25.
    ''' </summary>
    Public ReadOnly Property ProzentMaterialEK As Double
        Get
            Return SaveCalcProzent(MaterialEK, SummeEK)
        End Get
    End Property
    ''' <summary>
    ''' Measured against Summe, whose parts are rounded to two decimals, not against Gesamt.
    ''' </summary>
    Public ReadOnly Property ProzentMaterial As Double
        Get
            Return SaveCalcProzent(Material, Summe)
        End Get
    End Property
    Public Overridable Property MaterialAufschlag() As Double
        Get
            Return dblMaterialAufschlag
        End Get
        Set(ByVal value As Double)
            dblMaterialAufschlag = value
            PropertyChanged("MaterialAufschlag", False)
        End Set
    End Property
    Protected dblMaterialAufschlag As Double
    Public ReadOnly Property ProzentMaterialAufschlag As Double
        Get
            Return SaveCalcProzent(MaterialAufschlag, SummeAufschlag)
        End Get
    End Property
    Public Overridable Property MaterialZuschlag() As Double
        Get
            Return dblMaterialZuschlag
        End Get
        Set(ByVal value As Double)
            dblMaterialZuschlag = value
            PropertyChanged("MaterialZuschlag", False)
            PropertyChanged("MaterialZuschlagAufschlagAnteil", False)
        End Set
    End Property
    Protected dblMaterialZuschlag As Double
    Public ReadOnly Property ProzentMaterialZuschlag As Double
        Get
            Return SaveCalcProzent(MaterialZuschlag, SummeZuschlag)
        End Get
    End Property
    Public Overridable Property MaterialZuschlagEK() As Double
        Get
            Return dblMaterialZuschlagEK
        End Get
        Set(ByVal value As Double)
            dblMaterialZuschlagEK = value
            PropertyChanged("MaterialZuschlagEK", False)
            PropertyChanged("MaterialZuschlagAufschlagAnteil", False)
        End Set
    End Property
    Protected dblMaterialZuschlagEK As Double
    Public ReadOnly Property ProzentMaterialZuschlagEK As Double
        Get
            Return SaveCalcProzent(MaterialZuschlagEK, SummeZuschlagEK)
        End Get
    End Property
    ''' <summary>
    ''' The Zuschlag is taken to two decimals before the EK part is subtracted. Example: Zuschlag
    ''' 12.345 and ZuschlagEK 10 give 12.35 - 10 = 2.35, or 12.34 - 10 depending on how SetNachkomma
    ''' treats the third decimal. The Lohn, Fremd and Leiharbeiter variants subtract without
    ''' rounding.
    ''' </summary>
    Public Overridable ReadOnly Property MaterialZuschlagAufschlagAnteil() As Double
        Get
            Return UtilDouble.SetNachkomma(MaterialZuschlag, 2) - MaterialZuschlagEK
        End Get
    End Property
    Public Overridable ReadOnly Property ProzentMaterialZuschlagAufschlagAnteil() As Double
        Get
            Return SaveCalcProzent(MaterialZuschlagAufschlagAnteil, SummeZuschlagAufschlagAnteil)
        End Get
    End Property
    Public Overridable Property MaterialAbschlag() As Double
        Get
            Return dblMaterialAbschlag
        End Get
        Set(ByVal value As Double)
            dblMaterialAbschlag = value
            PropertyChanged("MaterialAbschlag", False)
        End Set
    End Property
    Protected dblMaterialAbschlag As Double
    Public ReadOnly Property ProzentMaterialAbschlag As Double
        Get
            Return SaveCalcProzent(MaterialAbschlag, SummeAbschlag)
        End Get
    End Property
    Public Overridable Property MaterialAbschlagEK() As Double
        Get
            Return dblMaterialAbschlagEK
        End Get
        Set(ByVal value As Double)
            dblMaterialAbschlagEK = value
            PropertyChanged("MaterialAbschlagEK", False)
        End Set
    End Property
    Protected dblMaterialAbschlagEK As Double
    Public ReadOnly Property ProzentMaterialAbschlagEK As Double
        Get
            Return SaveCalcProzent(MaterialAbschlagEK, SummeAbschlagEK)
        End Get
    End Property
    ''' <summary>
    ''' Like the Zuschlag variant, the Abschlag is taken to two decimals before its EK part is
    ''' subtracted.
    ''' </summary>
    Public Overridable ReadOnly Property MaterialAbschlagAufschlagAnteil() As Double
        Get
            Return UtilDouble.SetNachkomma(MaterialAbschlag, 2) - MaterialAbschlagEK
        End Get
    End Property
    Public Overridable ReadOnly Property ProzentMaterialAbschlagAufschlagAnteil() As Double
        Get
            Return SaveCalcProzent(MaterialAbschlagAufschlagAnteil, SummeAbschlagAufschlagAnteil)
        End Get
    End Property

    'Lohn----------------------------------------
    Public Overridable Property Lohn() As Double
        Get
            Return dblLohn
        End Get
        Set(ByVal value As Double)
            ' Also announces Summe, because Summe includes Lohn.
            dblLohn = value
            PropertyChanged("Lohn", False)
            PropertyChanged("Summe", False)
        End Set
    End Property
    Protected dblLohn As Double
    ''' <summary>
    ''' This setter raises no change notification. Bindings learn of a new LohnNetto only through
    ''' one of the NotifyAll methods.
    ''' </summary>
    Public Property LohnNetto() As Double
        Get
            Return _LohnNetto
        End Get
        Set(ByVal value As Double)
            _LohnNetto = value
        End Set
    End Property
    Private _LohnNetto As Double
    ReadOnly Property ProzentLohn() As Double
        Get
            Return SaveCalcProzent(Lohn, Summe)
        End Get
    End Property
    ''' <summary>
    ''' Divides the minute-weighted net wage sum by the labour hours, which equals 60 ×
    ''' LohnMinutenMalLohnNetto / LohnMinuten. Example: 450 over 90 minutes gives 450 / 1.5 = 300.
    ''' Zero minutes, or any exception, gives 0.
    ''' </summary>
    Public Overridable ReadOnly Property LohnNettoSchnitt() As Double
        Get
            Try
                If LohnMinuten <> 0 Then
                    Return LohnMinutenMalLohnNetto / (LohnMinuten / 60)
                Else
                    Return 0
                End If
            Catch ex As Exception
                Return 0
            End Try
        End Get
    End Property
    Public Overridable Property LohnEK() As Double
        Get
            Return dblLohnEK
        End Get
        Set(ByVal value As Double)
            dblLohnEK = value
            PropertyChanged("LohnEK", False)
            PropertyChanged("SummeEK", False)
            PropertyChanged("ProzentLohnEK", False)
        End Set
    End Property
    Public ReadOnly Property ProzentLohnEK As Double
        Get
            Return SaveCalcProzent(LohnEK, SummeEK)
        End Get
    End Property
    ''' <summary>
    ''' With minutes present, computes 60 × LohnMinutenMalLohnEK / LohnMinuten. Example: 270 over 90
    ''' minutes gives 180. Without minutes, it uses the LohnEKSchnitt of the owning position's
    ''' average details.
    ''' </summary>
    Public Overridable ReadOnly Property LohnEKSchnitt() As Double
        Get
            Try
                If LohnMinuten = 0 Then
                    ' The Equals check prevents the average details from asking themselves again.
                    ' Without a ParentPos the result is 0. If MittelwertKalkDetails is Nothing,
                    ' the Equals call throws, and the Catch turns that into 0.
                    If ParentPos IsNot Nothing AndAlso Not ParentPos.MittelwertKalkDetails.Equals(Me) Then
                        Return ParentPos.MittelwertKalkDetails.LohnEKSchnitt
                    Else
                        Return 0
                    End If
                Else
                    Return (60 * LohnMinutenMalLohnEK) / LohnMinuten
                End If
            Catch ex As Exception
                Return 0
            End Try
        End Get
    End Property
    Public Overridable Property LohnGemeinKosten() As Double
        Get
            Return dblLohnGemeinKosten
        End Get
        Set(ByVal value As Double)
            dblLohnGemeinKosten = value
            PropertyChanged("LohnGemeinKosten", False)
        End Set
    End Property
    Protected dblLohnGemeinKosten As Double
    ''' <summary>
    ''' Overhead per hour: the minute-weighted overhead sum divided by LohnMinuten, times 60. Zero
    ''' minutes give 0. GemeinkostenSchnitt computes the same quotient through UtilDouble.SaveDiv.
    ''' </summary>
    Public Overridable ReadOnly Property LohnGemeinKostenSchnitt() As Double
        Get
            If LohnMinuten <> 0 Then
                Return (GemeinkostenMalLohnminuten / LohnMinuten) * 60
            Else
                Return 0
            End If
        End Get
    End Property
    Public Overridable Property LohnAufschlag() As Double
        Get
            Return dblLohnAufschlag
        End Get
        Set(ByVal value As Double)
            dblLohnAufschlag = value
            PropertyChanged("LohnAufschlag", False)
        End Set
    End Property
    Protected dblLohnAufschlag As Double
    Public ReadOnly Property ProzentLohnAufschlag As Double
        Get
            Return SaveCalcProzent(LohnAufschlag, SummeAufschlag)
        End Get
    End Property
    Public Overridable Property LohnZuschlag() As Double
        Get
            Return dblLohnZuschlag
        End Get
        Set(ByVal value As Double)
            dblLohnZuschlag = value
            PropertyChanged("LohnZuschlag", False)
        End Set
    End Property
    Protected dblLohnZuschlag As Double
    Public ReadOnly Property ProzentLohnZuschlag As Double
        Get
            Return SaveCalcProzent(LohnZuschlag, SummeZuschlag)
        End Get
    End Property
    Public Overridable Property LohnZuschlagEK() As Double
        Get
            Return dblLohnZuschlagEK
        End Get
        Set(ByVal value As Double)
            dblLohnZuschlagEK = value
            PropertyChanged("LohnZuschlagEK", False)
        End Set
    End Property
    Protected dblLohnZuschlagEK As Double
    Public ReadOnly Property ProzentLohnZuschlagEK As Double
        Get
            Return SaveCalcProzent(LohnZuschlagEK, SummeZuschlagEK)
        End Get
    End Property
    Public Overridable ReadOnly Property LohnZuschlagAufschlagAnteil() As Double
        Get
            ' Unlike the Material variant, neither value is rounded before the subtraction.
            Return LohnZuschlag - LohnZuschlagEK
        End Get
    End Property
    Public Overridable ReadOnly Property ProzentLohnZuschlagAufschlagAnteil() As Double
        Get
            Return SaveCalcProzent(LohnZuschlagAufschlagAnteil, SummeZuschlagAufschlagAnteil)
        End Get
    End Property
    Public Overridable Property LohnAbschlag() As Double
        Get
            Return dblLohnAbschlag
        End Get
        Set(ByVal value As Double)
            dblLohnAbschlag = value
            PropertyChanged("LohnAbschlag", False)
        End Set
    End Property
    Protected dblLohnAbschlag As Double
    Public ReadOnly Property ProzentLohnAbschlag As Double
        Get
            Return SaveCalcProzent(LohnAbschlag, SummeAbschlag)
        End Get
    End Property
    Public Overridable Property LohnAbschlagEK() As Double
        Get
            Return dblLohnAbschlagEK
        End Get
        Set(ByVal value As Double)
            dblLohnAbschlagEK = value
            PropertyChanged("LohnAbschlagEK", False)
        End Set
    End Property
    Protected dblLohnAbschlagEK As Double
    Public ReadOnly Property ProzentLohnAbschlagEK As Double
        Get
            Return SaveCalcProzent(LohnAbschlagEK, SummeAbschlagEK)
        End Get
    End Property
    Public Overridable ReadOnly Property LohnAbschlagAufschlagAnteil() As Double
        Get
            Return LohnAbschlag - LohnAbschlagEK
        End Get
    End Property
    Public Overridable ReadOnly Property ProzentLohnAbschlagAufschlagAnteil() As Double
        Get
            Return SaveCalcProzent(LohnAbschlagAufschlagAnteil, SummeAbschlagAufschlagAnteil)
        End Get
    End Property

    Public Overridable Property LohnMinuten() As Double
        Get
            ' The getter is read by every Schnitt property, so each of those reads increments this
            ' counter as well.
            intC += 1 'Zugriffszähler
            Return dblLohnMinuten
        End Get
        Set(ByVal value As Double)
            dblLohnMinuten = value
            PropertyChanged("LohnMinuten", False)
            ' LohnMinutenInStunden is derived from the same field, so it is announced together
            ' with LohnMinuten.
            PropertyChanged("LohnMinutenInStunden", False)
        End Set
    End Property
    Private intC As Integer = 0
    Protected dblLohnMinuten As Double
    ''' <summary>
    ''' Hours view of the same field. The getter reads dblLohnMinuten directly and divides by 60.
    ''' The setter goes through LohnMinuten so its notifications fire. For example, 1.5 hours stores
    ''' 90 minutes.
    ''' </summary>
    Public Overridable Property LohnMinutenInStunden() As Double
        Get
            Return dblLohnMinuten / 60
        End Get
        Set(ByVal value As Double)
            LohnMinuten = value * 60
        End Set
    End Property
    ''' <summary>
    ''' Combines the three time sources in hours. Example: LohnStunden 2, LohnMinuten 90 and
    ''' ArbeitswerteMinuten 30 give 2 + 1.5 + 0.5 = 4.
    ''' </summary>
    Public ReadOnly Property LohnStundenPlusLohnMinuten As Double
        Get
            Return LohnStunden + LohnMinutenInStunden + ArbeitswerteStunden
        End Get
    End Property
    'Die anderen
    Public Overridable Property LohnMinutenMalLohngeb() As Double
        Get
            Return dblLohnMinutenMalLohngeb
        End Get
        Set(ByVal value As Double)
            dblLohnMinutenMalLohngeb = value
            PropertyChanged("LohnMinutenMalLohngeb", False)
        End Set
    End Property
    Protected dblLohnMinutenMalLohngeb As Double
    ''' <summary>
    ''' The LohnEK rate weighted by minutes and summed. LohnEKSchnitt divides it by LohnMinuten and
    ''' multiplies by 60.
    ''' </summary>
    Public Overridable Property LohnMinutenMalLohnEK() As Double
        Get
            Return dblLohnMinutenMalLohnEK
        End Get
        Set(ByVal value As Double)
            dblLohnMinutenMalLohnEK = value
            PropertyChanged("LohnMinutenMalLohnEK", False)
        End Set
    End Property
    Protected dblLohnMinutenMalLohnEK As Double
    ''' <summary>
    ''' The net wage weighted by minutes. It is the divisor for GemeinkostenProzentSchnitt and
    ''' LohnGebKostenProzentSchnitt and the numerator of LohnNettoSchnitt.
    ''' </summary>
    Public Overridable Property LohnMinutenMalLohnNetto() As Double
        Get
            Return dblLohnMinutenMalLohnNetto
        End Get
        Set(ByVal value As Double)
            dblLohnMinutenMalLohnNetto = value
            PropertyChanged("LohnMinutenMalLohnNetto", False)
        End Set
    End Property
    Protected dblLohnMinutenMalLohnNetto As Double
    ''' <summary>
    ''' The minute price weighted by minutes. PreisProLohnminuteSchnitt divides it by LohnMinuten.
    ''' </summary>
    Public Overridable Property LohnMinutenMalPreisProLohnminute() As Double
        Get
            Return dblLohnMinutenMalPreisProLohnmin
        End Get
        Set(ByVal value As Double)
            dblLohnMinutenMalPreisProLohnmin = value
            PropertyChanged("LohnMinutenMalPreisProLohnminute", False)
        End Set
    End Property
    Protected dblLohnMinutenMalPreisProLohnmin As Double
    Public Overridable Property LohngebKostenMalLohnminuten() As Double
        Get
            Return dblLohngebKostenMalLohnminuten
        End Get
        Set(ByVal value As Double)
            dblLohngebKostenMalLohnminuten = value
            PropertyChanged("LohngebKostenMalLohnminuten", False)
        End Set
    End Property
    Dim dblLohngebKostenMalLohnminuten As Double
    ''' <summary>
    ''' Announces itself and ArbeitswerteStunden through the one-argument PropertyChanged, which
    ''' derived classes can override.
    ''' </summary>
    Public Overridable Property ArbeitswerteMinuten() As Double
        Get
            Return dblArbeitswerteMinuten
        End Get
        Set(ByVal value As Double)
            dblArbeitswerteMinuten = value
            PropertyChanged("ArbeitswerteMinuten")
            PropertyChanged("ArbeitswerteStunden")
        End Set
    End Property
    Dim dblArbeitswerteMinuten As Double
    ''' <summary>
    ''' Hours view of ArbeitswerteMinuten. The setter multiplies by 60 and goes through
    ''' ArbeitswerteMinuten so both names are announced.
    ''' </summary>
    Public Overridable Property ArbeitswerteStunden() As Double
        Get
            Return ArbeitswerteMinuten / 60
        End Get
        Set(ByVal value As Double)
            ArbeitswerteMinuten = value * 60
        End Set
    End Property
    Public Overridable Property ArbeitswerteAnzahl() As Double
        Get
            Return dblArbeitswerteAnzahl
        End Get
        Set(ByVal value As Double)
            dblArbeitswerteAnzahl = value
            PropertyChanged("ArbeitswerteAnzahl")
        End Set
    End Property
    Dim dblArbeitswerteAnzahl As Double
    Public Overridable Property GemeinkostenMalLohnminuten() As Double
        Get
            Return dblGemeinkostenMalLohnmin
        End Get
        Set(ByVal value As Double)
            dblGemeinkostenMalLohnmin = value
            PropertyChanged("GemeinkostenMalLohnminuten", False)
        End Set
    End Property
    Dim dblGemeinkostenMalLohnmin As Double
    Public Overridable Property GemeinkostenMalPreisProLohnminute() As Double
        Get
            Return dblGemeinkostenMalPreisProLohnmin
        End Get
        Set(ByVal value As Double)
            dblGemeinkostenMalPreisProLohnmin = value
            PropertyChanged("GemeinkostenMalPreisProLohnminute", False)
        End Set
    End Property
    Dim dblGemeinkostenMalPreisProLohnmin As Double
    Public Overridable Property LohngebKostenMalPreisProLohnminute() As Double
        Get
            Return dblLohngebKostenMalPreisProLohnmin
        End Get
        Set(ByVal value As Double)
            dblLohngebKostenMalPreisProLohnmin = value
            PropertyChanged("LohngebKostenMalPreisProLohnminute", False)
        End Set
    End Property
    Dim dblLohngebKostenMalPreisProLohnmin As Double

    ''' <summary>
    ''' The average price per labour minute is the weighted sum over LohnMinuten, computed through
    ''' UtilDouble.SaveDiv. Any exception yields 0.
    ''' </summary>
    Public Overridable ReadOnly Property PreisProLohnminuteSchnitt() As Double
        Get
            Try
                Return UtilDouble.SaveDiv(LohnMinutenMalPreisProLohnminute, LohnMinuten, 0, 0)
            Catch ex As Exception
                Return 0
            End Try
        End Get
    End Property
    ''' <summary>
    ''' The minute average times 60. For example, a weighted sum of 600 over 120 minutes gives 5 per
    ''' minute and 300 per hour.
    ''' </summary>
    Public Overridable ReadOnly Property PreisProStundeSchnitt() As Double
        Get
            Return PreisProLohnminuteSchnitt * 60
        End Get
    End Property

    ''' <summary>
    ''' Overhead per hour: the weighted overhead over LohnMinuten, times 60. It matches
    ''' LohnGemeinKostenSchnitt but divides through SaveDiv.
    ''' </summary>
    Public Overridable ReadOnly Property GemeinkostenSchnitt() As Double
        Get
            Try
                Return UtilDouble.SaveDiv(GemeinkostenMalLohnminuten, LohnMinuten, 0, 0) * 60
            Catch ex As Exception
                Return 0
            End Try
        End Get
    End Property
    ''' <summary>
    ''' A ratio of two weighted sums, so the result is a fraction of the net wage. For example, 300
    ''' overhead over 1500 net wage gives 0.2.
    ''' </summary>
    Public Overridable ReadOnly Property GemeinkostenProzentSchnitt() As Double
        Get
            Return UtilDouble.SaveDiv(GemeinkostenMalLohnminuten, LohnMinutenMalLohnNetto, 0, 0)
        End Get
    End Property
    ''' <summary>
    ''' Read-only in effect. The getter derives the fraction of Lohngeb costs in the net wage, and
    ''' assigning stores nothing and only announces the property so that bindings read it again.
    ''' </summary>
    Public Overridable Property LohnGebKostenProzentSchnitt() As Double
        Get
            Try
                Return UtilDouble.SaveDiv(LohnMinutenMalLohngeb, LohnMinutenMalLohnNetto, 0, 0)
            Catch ex As Exception
                Return 0
            End Try
        End Get
        Set(value As Double)
            PropertyChanged("LohnGebKostenProzentSchnitt")
        End Set
    End Property
    ''' <summary>
    ''' Lohngeb costs per hour: the weighted sum over LohnMinuten, times 60. Exceptions yield 0.
    ''' </summary>
    Public Overridable ReadOnly Property LohnGebKostenSchnitt() As Double
        Get
            Try
                Return UtilDouble.SaveDiv(LohnMinutenMalLohngeb, LohnMinuten, 0, 0) * 60
            Catch ex As Exception
                Return 0
            End Try
        End Get
    End Property
    Public ReadOnly Property LohnZuAbschlag As Double
        Get
            Return LohnZuschlag + LohnAbschlag
        End Get
    End Property
    Public Function LohnZuAbschlagEK() As Double
        Return LohnZuschlagEK + LohnAbschlagEK
    End Function
    ''' <summary>
    ''' Ausloese per hour of LohnMinuten only. LohnStunden and Arbeitswerte hours are not part of
    ''' the divisor.
    ''' </summary>
    Public Overridable ReadOnly Property AusloeseSchnitt() As Double
        Get
            Return UtilDouble.SaveDiv(Ausloese, LohnMinutenInStunden, 0, 0)
        End Get
    End Property
    Public Overridable Property LohnStunden() As Double
        Get
            Return dblLohnStunden
        End Get
        Set(ByVal value As Double)
            dblLohnStunden = value
            PropertyChanged("LohnStunden", False)
        End Set
    End Property
    Protected dblLohnStunden As Double
    Public Overridable Property LohnStundenPreis() As Double
        Get
            Return dblLohnStundenPreis
        End Get
        Set(ByVal value As Double)
            dblLohnStundenPreis = value
            PropertyChanged("LohnStundenPreis")
        End Set
    End Property
    Private dblLohnStundenPreis As Double


    ''' <summary>
    ''' Reads both backing fields directly. The result is the stored hourly price over the stored
    ''' hours, or the SaveDiv result when the hours are 0.
    ''' </summary>
    Public ReadOnly Property LohnStundenPreisSchnitt() As Double
        Get
            Try
                Return UtilDouble.SaveDiv(dblLohnStundenPreis, dblLohnStunden, 0, 0)
            Catch ex As Exception
                Return 0
            End Try

        End Get
    End Property
    Public Overridable Property FremdEK() As Double
        Get
            Return dblFremdEK
        End Get
        Set(ByVal value As Double)
            ' Also announces SummeEK, which includes FremdEK.
            dblFremdEK = value
            PropertyChanged("FremdEK", False)
            PropertyChanged("SummeEK", False)
        End Set
    End Property
    Protected dblFremdEK As Double
    Public ReadOnly Property ProzentFremdEK As Double
        Get
            Return SaveCalcProzent(FremdEK, SummeEK)
        End Get
    End Property
    Public ReadOnly Property ProzentFremd As Double
        Get
            Return SaveCalcProzent(Fremd, Summe)
        End Get
    End Property
    Public Overridable Property Fremd() As Double
        Get
            Return dblFremd
        End Get
        Set(ByVal value As Double)
            ' Also announces Summe, because Summe includes Fremd.
            dblFremd = value
            PropertyChanged("Fremd", False)
            PropertyChanged("Summe", False)
        End Set
    End Property
    Protected dblFremd As Double

    Public Overridable Property FremdAufschlag() As Double
        Get
            Return dblFremdAufschlag
        End Get
        Set(ByVal value As Double)
            dblFremdAufschlag = value
            PropertyChanged("FremdAufschlag", False)
        End Set
    End Property
    Protected dblFremdAufschlag As Double
    Public ReadOnly Property ProzentFremdAufschlag As Double
        Get
            Return SaveCalcProzent(FremdAufschlag, SummeAufschlag)
        End Get
    End Property
    Public Overridable Property FremdZuschlag() As Double
        Get
            Return dblFremdZuschlag
        End Get
        Set(ByVal value As Double)
            dblFremdZuschlag = value
            PropertyChanged("FremdZuschlag", False)
        End Set
    End Property
    Protected dblFremdZuschlag As Double
    Public ReadOnly Property ProzentFremdZuschlag As Double
        Get
            Return SaveCalcProzent(FremdZuschlag, SummeZuschlag)
        End Get
    End Property
    Public Overridable Property FremdZuschlagEK() As Double
        Get
            Return dblFremdZuschlagEK
        End Get
        Set(ByVal value As Double)
            ' Also announces SummeZuschlagEK, which includes this value.
            dblFremdZuschlagEK = value
            PropertyChanged("FremdZuschlagEK", False)
            PropertyChanged("SummeZuschlagEK", False)
        End Set
    End Property
    Private dblFremdZuschlagEK As Double
    Public ReadOnly Property ProzentFremdZuschlagEK As Double
        Get
            Return SaveCalcProzent(FremdZuschlagEK, SummeZuschlagEK)
        End Get
    End Property
    Public Overridable ReadOnly Property FremdZuschlagAufschlagAnteil() As Double
        Get
            Return FremdZuschlag - FremdZuschlagEK
        End Get
    End Property
    Public Overridable ReadOnly Property ProzentFremdZuschlagAufschlagAnteil() As Double
        Get
            Return SaveCalcProzent(FremdZuschlagAufschlagAnteil, SummeZuschlagAufschlagAnteil)
        End Get
    End Property
    Public ReadOnly Property FremdZuAbschlag As Double
        Get
            Return FremdZuschlag + FremdAbschlag
        End Get
    End Property
    Public Function FremdZuAbschlagEK() As Double
        Return FremdZuschlagEK + FremdAbschlagEK
    End Function
    Public Overridable Property FremdAbschlag() As Double
        Get
            Return dblFremdAbschlag
        End Get
        Set(ByVal value As Double)
            dblFremdAbschlag = value
            PropertyChanged("FremdAbschlag", False)
        End Set
    End Property
    Protected dblFremdAbschlag As Double
    Public ReadOnly Property ProzentFremdAbschlag As Double
        Get
            Return SaveCalcProzent(FremdAbschlag, SummeAbschlag)
        End Get
    End Property
    Public Overridable Property FremdAbschlagEK() As Double
        Get
            Return dblFremdAbschlagEK
        End Get
        Set(ByVal value As Double)
            ' Also announces SummeAbschlagEK, which includes this value.
            dblFremdAbschlagEK = value
            PropertyChanged("FremdAbschlagEK", False)
            PropertyChanged("SummeAbschlagEK", False)
        End Set
    End Property
    Protected dblFremdAbschlagEK As Double
    Public ReadOnly Property ProzentFremdAbschlagEK As Double
        Get
            Return SaveCalcProzent(FremdAbschlagEK, SummeAbschlagEK)
        End Get
    End Property
    Public Overridable ReadOnly Property FremdAbschlagAufschlagAnteil() As Double
        Get
            Return FremdAbschlag - FremdAbschlagEK
        End Get
    End Property
    Public Overridable ReadOnly Property ProzentFremdAbschlagAufschlagAnteil() As Double
        Get
            Return SaveCalcProzent(FremdAbschlagAufschlagAnteil, SummeAbschlagAufschlagAnteil)
        End Get
    End Property

    ''' <summary>
    ''' Always returns 0. LohnStundenPlusLohnMinuten does not read it.
    ''' </summary>
    Public ReadOnly Property LeiharbeiterStunden As Double
        Get
            Return 0
        End Get
    End Property
    ''' <summary>
    ''' The Leiharbeiter values count in Summe, Gesamt, SummeEK and the other sums and shares. Among
    ''' the bulk operations only Init sets them. WerteUebertragen, WerteMultiplizieren and the *
    ''' operator leave them alone, so Clone does not carry them.
    ''' </summary>
    Public Overridable Property LeiharbeiterEK() As Double
        Get
            Return dblLeiharbeiterEK
        End Get
        Set(ByVal value As Double)
            dblLeiharbeiterEK = value
            PropertyChanged("LeiharbeiterEK", False)
            PropertyChanged("SummeEK", False)
        End Set
    End Property
    Private dblLeiharbeiterEK As Double
    Public ReadOnly Property ProzentLeiharbeiterEK As Double
        Get
            Return SaveCalcProzent(LeiharbeiterEK, SummeEK)
        End Get
    End Property
    Public ReadOnly Property ProzentLeiharbeiter As Double
        Get
            Return SaveCalcProzent(Leiharbeiter, Summe)
        End Get
    End Property
    Public Overridable Property Leiharbeiter() As Double
        Get
            Return dblLeiharbeiter
        End Get
        Set(ByVal value As Double)
            ' Also announces Summe, because Summe includes Leiharbeiter.
            dblLeiharbeiter = value
            PropertyChanged("Leiharbeiter", False)
            PropertyChanged("Summe", False)
        End Set
    End Property
    Private dblLeiharbeiter As Double

    Public Overridable Property LeiharbeiterAufschlag() As Double
        Get
            Return dblLeiharbeiterAufschlag
        End Get
        Set(ByVal value As Double)
            dblLeiharbeiterAufschlag = value
            PropertyChanged("LeiharbeiterAufschlag", False)
        End Set
    End Property
    Private dblLeiharbeiterAufschlag As Double
    Public ReadOnly Property ProzentLeiharbeiterAufschlag As Double
        Get
            Return SaveCalcProzent(LeiharbeiterAufschlag, SummeAufschlag)
        End Get
    End Property
    Public Overridable Property LeiharbeiterZuschlag() As Double
        Get
            Return dblLeiharbeiterZuschlag
        End Get
        Set(ByVal value As Double)
            dblLeiharbeiterZuschlag = value
            PropertyChanged("LeiharbeiterZuschlag", False)
        End Set
    End Property
    Private dblLeiharbeiterZuschlag As Double
    Public ReadOnly Property ProzentLeiharbeiterZuschlag As Double
        Get
            Return SaveCalcProzent(LeiharbeiterZuschlag, SummeZuschlag)
        End Get
    End Property
    Public Overridable Property LeiharbeiterZuschlagEK() As Double
        Get
            Return dblLeiharbeiterZuschlagEK
        End Get
        Set(ByVal value As Double)
            dblLeiharbeiterZuschlagEK = value
            PropertyChanged("LeiharbeiterZuschlagEK", False)
            PropertyChanged("SummeZuschlagEK", False)
        End Set
    End Property
    Private dblLeiharbeiterZuschlagEK As Double
    Public ReadOnly Property ProzentLeiharbeiterZuschlagEK As Double
        Get
            Return SaveCalcProzent(LeiharbeiterZuschlagEK, SummeZuschlagEK)
        End Get
    End Property
    Public Overridable ReadOnly Property LeiharbeiterZuschlagAufschlagAnteil() As Double
        Get
            Return LeiharbeiterZuschlag - LeiharbeiterZuschlagEK
        End Get
    End Property
    Public Overridable ReadOnly Property ProzentLeiharbeiterZuschlagAufschlagAnteil() As Double
        Get
            Return SaveCalcProzent(LeiharbeiterZuschlagAufschlagAnteil, SummeZuschlagAufschlagAnteil)
        End Get
    End Property
    Public Function LeiharbeiterZuAbschlag() As Double
        Return LeiharbeiterZuschlag + LeiharbeiterAbschlag
    End Function
    Public Function LeiharbeiterZuAbschlagEK() As Double
        Return LeiharbeiterZuschlagEK + LeiharbeiterAbschlagEK
    End Function
    Public Overridable Property LeiharbeiterAbschlag() As Double
        Get
            Return dblLeiharbeiterAbschlag
        End Get
        Set(ByVal value As Double)
            dblLeiharbeiterAbschlag = value
            PropertyChanged("LeiharbeiterAbschlag", False)
        End Set
    End Property
    Private dblLeiharbeiterAbschlag As Double
    Public ReadOnly Property ProzentLeiharbeiterAbschlag As Double
        Get
            Return SaveCalcProzent(LeiharbeiterAbschlag, SummeAbschlag)
        End Get
    End Property
    Public Overridable Property LeiharbeiterAbschlagEK() As Double
        Get
            Return dblLeiharbeiterAbschlagEK
        End Get
        Set(ByVal value As Double)
            dblLeiharbeiterAbschlagEK = value
            PropertyChanged("LeiharbeiterAbschlagEK", False)
            PropertyChanged("SummeAbschlagEK", False)
        End Set
    End Property
    Private dblLeiharbeiterAbschlagEK As Double
    Public ReadOnly Property ProzentLeiharbeiterAbschlagEK As Double
        Get
            Return SaveCalcProzent(LeiharbeiterAbschlagEK, SummeAbschlagEK)
        End Get
    End Property
    Public Overridable ReadOnly Property LeiharbeiterAbschlagAufschlagAnteil() As Double
        Get
            Return LeiharbeiterAbschlag - LeiharbeiterAbschlagEK
        End Get
    End Property
    Public Overridable ReadOnly Property ProzentLeiharbeiterAbschlagAufschlagAnteil() As Double
        Get
            Return SaveCalcProzent(LeiharbeiterAbschlagAufschlagAnteil, SummeAbschlagAufschlagAnteil)
        End Get
    End Property
    ''' <summary>
    ''' No change notification is raised when this value is set.
    ''' </summary>
    Public Overridable Property LohngebKostenEUR As Double
        Get
            Return _LohngebKostenEUR
        End Get
        Set(ByVal value As Double)
            _LohngebKostenEUR = value
        End Set
    End Property
    Private _LohngebKostenEUR As Double
    Public Overridable Property Ausloese() As Double
        Get
            Return dblAusloese
        End Get
        Set(ByVal value As Double)
            dblAusloese = value
            PropertyChanged("Ausloese")
        End Set
    End Property
    Private dblAusloese As Double

    ''' <summary>
    ''' Adds the four EK values only. The MaterialRohstoff values are not part of this sum.
    ''' </summary>
    Public ReadOnly Property SummeEK() As Double
        Get
            Return MaterialEK + _
                        LohnEK + _
                        FremdEK + _
                        LeiharbeiterEK
        End Get
    End Property

    ''' <summary>
    ''' The total of the four Aufschlag values. It is the base of every ProzentXAufschlag share, so
    ''' a rounding correction booked on one Aufschlag shifts all four shares.
    ''' </summary>
    Public ReadOnly Property SummeAufschlag() As Double
        Get
            Return MaterialAufschlag + _
                LohnAufschlag + _
                FremdAufschlag + _
                LeiharbeiterAufschlag
        End Get
    End Property

    Public ReadOnly Property SummeZuschlag() As Double
        Get
            Return MaterialZuschlag + _
                LohnZuschlag + _
                FremdZuschlag + _
                LeiharbeiterZuschlag
        End Get
    End Property
    Public ReadOnly Property SummeZuschlagEK() As Double
        Get
            Return MaterialZuschlagEK + _
                LohnZuschlagEK + _
                FremdZuschlagEK + _
                LeiharbeiterZuschlagEK
        End Get
    End Property

    ''' <summary>
    ''' Adds the four Anteil values, of which only the Material one rounds its Zuschlag first.
    ''' </summary>
    Public ReadOnly Property SummeZuschlagAufschlagAnteil() As Double
        Get
            Return MaterialZuschlagAufschlagAnteil + _
                LohnZuschlagAufschlagAnteil + _
                FremdZuschlagAufschlagAnteil + _
                LeiharbeiterZuschlagAufschlagAnteil
        End Get
    End Property


    Public ReadOnly Property SummeAbschlag() As Double
        Get
            Return MaterialAbschlag + _
                LohnAbschlag + _
                FremdAbschlag + _
                LeiharbeiterAbschlag
        End Get
    End Property
    Public ReadOnly Property SummeAbschlagEK() As Double
        Get
            Return MaterialAbschlagEK + _
                LohnAbschlagEK + _
                FremdAbschlagEK + _
                LeiharbeiterAbschlagEK

        End Get
    End Property
    Public ReadOnly Property SummeAbschlagAufschlagAnteil() As Double
        Get
            Return MaterialAbschlagAufschlagAnteil + _
                LohnAbschlagAufschlagAnteil + _
                FremdAbschlagAufschlagAnteil + _
                LeiharbeiterAbschlagAufschlagAnteil
        End Get
    End Property

    ''' <summary>
    ''' Each part is taken to two decimals before adding, so Summe can differ by cents from
    ''' SummeVorEURZuAbschlag, which adds the raw values. The EUR adjustments are not included.
    ''' </summary>
    Public ReadOnly Property Summe() As Double
        Get
            Return UtilDouble.SetNachkomma(Material, 2) + _
                   UtilDouble.SetNachkomma(Lohn, 2) + _
                   UtilDouble.SetNachkomma(Fremd, 2) + _
                   UtilDouble.SetNachkomma(Leiharbeiter, 2)
        End Get
    End Property
    Public ReadOnly Property SummeZuAbschlag As Double
        Get
            Return SummeZuschlag + SummeAbschlag
        End Get
    End Property
    Protected dblLohnEK As Double
    ''' <summary>
    ''' The setter stores the value without a change notification. The four Rechnung properties
    ''' below are views on this value.
    ''' </summary>
    Public Overridable Property MWSTArt As Integer
        Get
            Return _MWSTArt
        End Get
        Set(ByVal value As Integer)
            _MWSTArt = value
        End Set
    End Property
    Private _MWSTArt As Integer
    ''' <summary>
    ''' The value assigned is not inspected. Any assignment, True or False, selects
    ''' RechnungMitMehrwertsteuer, and the same holds for the three properties below.
    ''' </summary>
    Public Property RechnungMitMehrwertsteuer As Boolean
        Get
            Return (MWSTArt = evrovanProjektauftrag.TypMWSTArt.RechnungMitMehrwertsteuer)
        End Get
        Set(value As Boolean)
            MWSTArt = evrovanProjektauftrag.TypMWSTArt.RechnungMitMehrwertsteuer
        End Set
    End Property
    Public Property RechnungOhneMehrwertsteuer As Boolean
        Get
            Return (MWSTArt = evrovanProjektauftrag.TypMWSTArt.RechnungOhneMehrwertsteuer)
        End Get
        Set(value As Boolean)
            MWSTArt = evrovanProjektauftrag.TypMWSTArt.RechnungOhneMehrwertsteuer
        End Set
    End Property
    Public Property RechnungParagraph13 As Boolean
        Get
            Return (MWSTArt = evrovanProjektauftrag.TypMWSTArt.RechnungParagraph13)
        End Get
        Set(value As Boolean)
            MWSTArt = evrovanProjektauftrag.TypMWSTArt.RechnungParagraph13
        End Set
    End Property
    Public Property RechnungInclMehrwertsteuer As Boolean
        Get
            Return (MWSTArt = evrovanProjektauftrag.TypMWSTArt.RechnungInclMehrwertsteuer)
        End Get
        Set(value As Boolean)
            MWSTArt = evrovanProjektauftrag.TypMWSTArt.RechnungInclMehrwertsteuer
        End Set
    End Property


    ''' <summary>
    ''' With RechnungInclMehrwertsteuer, the VAT is taken out of the gross figure. Example: Summe
    ''' 119 with no EUR adjustments and MWSTSatz 0.19 gives 119 / 1.19 = 100.00. Otherwise Summe
    ''' plus the EUR adjustments is already the net value.
    ''' </summary>
    Public ReadOnly Property VKNetto As Double
        Get
            If RechnungInclMehrwertsteuer = True Then
                Return UtilDouble.SetNachkomma((Summe + EURZuschlag + EURAbschlag) / (1 + MWSTSatz), 2)
            Else
                Return Summe + EURZuschlag + EURAbschlag
            End If
        End Get
    End Property
    Public ReadOnly Property SummeVorEURZuAbschlag As Double
        Get
            Return Material + Lohn + Fremd + Leiharbeiter
        End Get
    End Property
    ''' <summary>
    ''' Net value plus SummeMWST. SummeMWST is 0 in this class, so SummeBrutto equals VKNetto unless
    ''' a derived class overrides it. Skonto and Sonderkosten amounts are based on this figure.
    ''' </summary>
    Public ReadOnly Property SummeBrutto As Double
        Get
            Return VKNetto + SummeMWST
        End Get
    End Property
    ''' <summary>
    ''' Always returns 0 in this class. It is overridable so derived classes can supply the VAT
    ''' amount used by SummeBrutto.
    ''' </summary>
    Public Overridable ReadOnly Property SummeMWST As Double
        Get
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Sets the three KalkLaut flags and zeroes the amount, EK, surcharge, discount, minute and
    ''' hour values, including Leiharbeiter. The VAT settings, EUR adjustments, Skonto, Sonderkosten
    ''' and the two PreisProLohnminute overhead products keep their values.
    ''' </summary>
    Public Overridable Sub Init(KalkMengenSpalte As Boolean, KalkAufmassSpalte As Boolean, KalkLieferscheinSpalte As Boolean)
        ' The order matters. Aufmass is set first and then Menge, which clears Aufmass if True,
        ' and Lieferschein last, which clears both if True. So with all three arguments True, only
        ' Lieferschein ends up True.
        KalkLautAufmass = KalkAufmassSpalte
        KalkLautMenge = KalkMengenSpalte
        KalkLautLieferschein = KalkLieferscheinSpalte
        MaterialEK = 0
        Material = 0
        MaterialAbschlag = 0
        MaterialAbschlagEK = 0
        MaterialAufschlag = 0
        MaterialZuschlag = 0
        MaterialZuschlagEK = 0
        LohnNetto = 0
        Lohn = 0
        LohnAbschlag = 0
        LohnAbschlagEK = 0
        LohnAufschlag = 0
        LohnEK = 0
        LohnZuschlag = 0
        LohnZuschlagEK = 0
        LohnMinuten = 0
        LohnStunden = 0
        LohnMinutenMalPreisProLohnminute = 0
        LohngebKostenMalLohnminuten = 0
        LohnMinutenMalLohnNetto = 0
        GemeinkostenMalLohnminuten = 0
        LohnStundenPreis = 0
        LohnMinutenMalLohnEK = 0
        LohnMinutenMalLohngeb = 0
        LohnGemeinKosten = 0
        LohngebKostenEUR = 0
        Ausloese = 0
        ArbeitswerteAnzahl = 0
        ArbeitswerteMinuten = 0
        FremdEK = 0
        Fremd = 0
        FremdAbschlag = 0
        FremdAbschlagEK = 0
        FremdAufschlag = 0
        FremdZuschlag = 0
        FremdZuschlagEK = 0
        LeiharbeiterEK = 0
        Leiharbeiter = 0
        LeiharbeiterAbschlag = 0
        LeiharbeiterAbschlagEK = 0
        LeiharbeiterAufschlag = 0
        LeiharbeiterZuschlag = 0
        LeiharbeiterZuschlagEK = 0
        MaterialRohstoffBeschaffungskosten = 0
        MaterialRohstoffZuschlaege = 0
    End Sub

    ''' <summary>
    ''' Links these details to their owning position, which IsGesamtkalkulation and LohnEKSchnitt
    ''' read. Clone passes its own ParentPos here.
    ''' </summary>
    Public Sub New(AMWSTID As Integer, ParentPos As clsBaseProjektRegiePosition)
        Me.ParentPos = ParentPos
    End Sub
    ''' <summary>
    ''' Uses reflection on the runtime type, so properties added by derived classes are included.
    ''' Every public Double or Integer property name is sent to the overridable
    ''' PropertyChanged(String). Boolean and Byte properties such as the KalkLaut flags and MWSTID
    ''' are skipped. This runs on each Skonto and Sonderkosten assignment.
    ''' </summary>
    Public Overridable Sub NotifyAllNumericPropertiesChanged()
        Dim T = Me.GetType
        For Each Prop In T.GetProperties()
            If Prop.PropertyType = GetType(Double) OrElse
                Prop.PropertyType = GetType(Integer) Then
                PropertyChanged(Prop.Name)
            Else

            End If
        Next
    End Sub
    ''' <summary>
    ''' Needed for XML deserialization, which creates instances without arguments. ParentPos is then
    ''' Nothing until it is assigned.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Overridable Sub SaveChanges()
    End Sub

    ''' <summary>
    ''' Like NotifyAllNumericPropertiesChanged but without the type filter: every public property
    ''' name of the runtime type is announced.
    ''' </summary>
    Public Overridable Sub NotifyAllPropertiesChanged()
        Dim T = Me.GetType
        For Each Prop In T.GetProperties()
            PropertyChanged(Prop.Name)
        Next
    End Sub
    Public Sub PropertyChanged(Name As String, SetDirty As Boolean)

    End Sub

    Public Overridable Sub PropertyChanged(Name As String)

    End Sub
    Public Sub PropertyChanged(Namen As String())

    End Sub

End Class
