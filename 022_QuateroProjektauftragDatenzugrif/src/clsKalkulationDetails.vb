' Holds one calculation block of an order position: material, labour, subcontract ("Fremd") and
' temp-worker amounts, each split into purchase cost, markup, surcharge and discount. From these
' it derives contribution margins, VAT and plan-versus-actual figures. Values reach a block from a
' stored result row through the constructors, or from other blocks through WerteUebertragen, the +
' and - operators and scaling; SaveToKalkErgebnisse writes them back to the results table. Most
' derived properties read the owning position through ParentPos and fall back to the order's
' preset rates when there are no labour minutes. ParentPos also wires the cost-monitoring event
' that refreshes all bindings, and the nested clsDELNotizAnteil keeps per-material quantity totals
' that are copied, added, subtracted and scaled along with the block.
Imports System.Collections.ObjectModel
Imports System.Xml.Serialization
Imports Quatero.Basis
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.evrovanProjektauftrag


''' <summary>
''' Datencontainer für einen Berechnungsblock, also MaterialEK, MaterialAufschlag, MaterialZuschlag, Lohnminuten, LohnAufschlag, ...
''' </summary>
Public Class clsKalkulationDetails
    Inherits Quatero.ProjektRegieauftrag.Basis.clsKalkulationDetails
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Result row cached between saves, so repeated saves for the same quantity basis reuse it
    ''' instead of querying again; Nothing until the first save.
    ''' </summary>
    Private objR As tblAuftrag_Kalkulations_Ergebnisse.Auftrag_Kalkulations_ErgebnisseRow

#If DEBUG Then
    ''' <summary>
    ''' Compiled only in debug builds; true while a debugger is attached.
    ''' </summary>
    Public ReadOnly Property ShowDWCheckBox() As Boolean
        Get
            Return Debugger.IsAttached
        End Get
    End Property
#End If

    ''' <summary>
    ''' Passes straight through to the base value in both directions, so it behaves exactly like the
    ''' base property.
    ''' </summary>
    Public Overrides Property EingabeSkontoProzent() As Double
        Get
            Return MyBase.EingabeSkontoProzent
        End Get
        Set(value As Double)
            MyBase.EingabeSkontoProzent = value
        End Set
    End Property


    ''' <summary>
    ''' Persists the non-fixed figures, choosing the stored row for measured quantities or for
    ''' ordered quantities according to the position's currently displayed quantity column.
    ''' </summary>
    Public Overrides Sub SaveChanges()
        SaveToKalkErgebnisse(ParentPos.AktAnzeigeMengenFeld_Aufmass, False)
    End Sub


    ''' <summary>
    ''' Finds or creates the result row keyed by order number, order status, secondary key and
    ''' quantity basis, copies the current totals and averages into it and writes it through the
    ''' table adapter. IsFixAnteil selects the *_FIX column set instead of the regular material,
    ''' labour and subcontract columns; the shared columns (margin, gross and net totals, averages,
    ''' hours) are written either way. Every exception, whether from the lookup or from Update, is
    ''' caught and discarded, so the caller gets no indication whether the row reached the database.
    ''' </summary>
    Public Sub SaveToKalkErgebnisse(MengeAusAufmass As Boolean, Optional IsFixAnteil As Boolean = False)
        Dim KalkergAdapt As New tblAuftrag_Kalkulations_ErgebnisseTableAdapters.Auftrag_Kalkulations_ErgebnisseTableAdapter
        Dim aErg As tblAuftrag_Kalkulations_Ergebnisse.Auftrag_Kalkulations_ErgebnisseDataTable
        Dim strSonstKey As String
        Try
            If objR IsNot Nothing Then
                System.Diagnostics.Debug.Print(objR.AuftragNr)
            End If
            ' In offer status the supplement marker NACHTRKZ replaces SonstKey in the row key, so
            ' each offer or supplement keeps its own result row.
            strSonstKey = ParentPos.SonstKey
            If ParentPos.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAngebot Then
                strSonstKey = ParentPos.NACHTRKZ
            End If
            ' Requery when nothing is cached yet or when the cached row was stored for the other
            ' quantity basis, e.g. a row cached with MengeAusAufmaß = False is not reused for a
            ' measured-quantity save.
            If objR Is Nothing OrElse Not (objR.MengeAusAufmaß = MengeAusAufmass) Then ' bei Aufmass anders als bei Menge kalkulieren
                aErg = KalkergAdapt.GetDataByAuftragNrAuftragStatusSonstKeyMengeAus(ParentPos.AuftragNr, ParentPos.AuftragStatus, strSonstKey, MengeAusAufmass)
                ' If the query returns several rows, the first one is used.
                If aErg.Rows.Count > 0 Then
                    objR = CType(aErg.Rows(0), tblAuftrag_Kalkulations_Ergebnisse.Auftrag_Kalkulations_ErgebnisseRow)
                Else
                    ' No stored row yet: a new row gets its key columns filled and is added to the
                    ' table, so the Update call below inserts it rather than updating.
                    objR = aErg.NewAuftrag_Kalkulations_ErgebnisseRow
                    objR.AuftragNr = ParentPos.AuftragNr
                    objR.Status = ParentPos.AuftragStatus
                    objR.SonstKey = strSonstKey
                    objR.MengeAusAufmaß = MengeAusAufmass
                    aErg.AddAuftrag_Kalkulations_ErgebnisseRow(objR)
                End If
            Else
                ' The cached row matches the key, so its own table is refilled from the database
                ' before the values below overwrite it.
                KalkergAdapt.FillByAuftragNrAuftragStatusSonstKeyMengeAus(CType(objR.Table, tblAuftrag_Kalkulations_Ergebnisse.Auftrag_Kalkulations_ErgebnisseDataTable), ParentPos.AuftragNr, ParentPos.AuftragStatus, strSonstKey, MengeAusAufmass)
            End If

            ' Audit fields: current user and time of this save.
            objR.Benutzer = evrovanProjektauftrag.GetCurrentUserName
            objR.KalkDatum = Now()
            ' DB and DBProStunde are this class's shadowing versions, so the stored margin follows
            ' the order's surcharge and discount settings.
            objR.DB = DB
            objR.DB_Std = DBProStunde

            objR.Endbetrag_Netto = VKNetto
            objR.Endbetrag_Brutto = SummeBrutto

            objR.GeldZuschlag = EURZuschlag
            objR.GeldAbschlag = EURAbschlag

            ' Percentage averages are held as fractions and stored as percentages with four
            ' decimals, e.g. 0.153456 becomes 15.3456.
            objR.GemeinkostenProz = UtilDouble.SetNachkomma(GemeinkostenProzentSchnitt * 100, 4)
            objR.Gemeinkosten = GemeinkostenSchnitt

            objR.LohnGebKostenProz = UtilDouble.SetNachkomma(LohnGebKostenProzentSchnitt * 100, 4)
            objR.LohnGebKosten = LohnGebKostenSchnitt

            objR.LohnSelbstkostenProStd = LohnEKSchnitt
            objR.LohnStdBetrag = LohnStundenPreisSchnitt
            objR.Auslösung = AusloeseSchnitt

            objR.Leih_Netto = LeiharbeiterEK
            objR.Leih_Abschlag = LeiharbeiterAbschlag
            objR.Leih_Aufschlag = LeiharbeiterAufschlag
            objR.Leih_Zuschlag = LeiharbeiterZuschlag
            objR.Leih_Brutto = Leiharbeiter

            objR.AnzahlLohnMinuten = LohnMinuten
            objR.AnzahlLohnStd = LohnStunden
            ' Stored with four decimals; the row constructor multiplies it back by LohnMinuten to
            ' rebuild LohnMinutenMalPreisProLohnminute.
            objR.MontageKostenProMin = UtilDouble.SetNachkomma(PreisProLohnminuteSchnitt, 4)
            objR.LohnNettoBetrag = LohnNettoSchnitt

            ' Fixed share: only the *_FIX columns are written, so the regular columns keep the
            ' values of the last non-fixed save. No labour markup column is written in this
            ' branch, which is why the FixWerte constructor sets LohnAufschlag to 0.
            If IsFixAnteil Then
                objR.MaterialNetto_FIX = MaterialEK
                objR.MatAufschlag_FIX = MaterialAufschlag
                objR.MatZuschlag_FIX = MaterialZuschlag
                objR.MatZuschlagEK_FIX = MaterialZuschlagEK
                objR.MatAbschlag_FIX = MaterialAbschlag
                objR.MatAbschlagEK_FIX = MaterialAbschlagEK

                objR.LohnNettoBetrag_FIX = LohnEK
                objR.LohnZuschlagSumme_FIX = LohnZuschlag
                objR.LohnZuschlagSummeEK_FIX = LohnZuschlagEK
                objR.LohnAbschlagSumme_FIX = LohnAbschlag
                objR.LohnAbschlagSummeEK_FIX = LohnAbschlagEK
                objR.LohnMinAnzahl_FIX = LohnMinuten
                objR.LohnStdAnzahl_FIX = LohnStunden
                objR.LohnStdBetragSumme_FIX = LohnStundenPreis
                objR.MontageProMinSumme_FIX = PreisProLohnminuteSchnitt

                objR.OhneKalk_FIX = FremdEK
                objR.OhneKalkAufschlag_FIX = FremdAufschlag
                objR.OhneKalkZuschlag_FIX = FremdZuschlag
                objR.OhneKalkZuschlagEK_FIX = FremdZuschlagEK
                objR.OhneKalkAbschlag_FIX = FremdAbschlag
                objR.OhneKalkAbschlagEK_FIX = FremdAbschlagEK
            Else
                ' Regular share: KalkMaterial and Netto_Material both receive the material
                ' purchase amount.
                objR.KalkMaterial = MaterialEK
                objR.Netto_Material = MaterialEK
                objR.Aufschlag_Material = MaterialAufschlag
                objR.Zuschlag_Material = MaterialZuschlag
                objR.Zuschlag_MaterialEK = MaterialZuschlagEK
                objR.Abschlag_Material = MaterialAbschlag
                objR.Abschlag_MaterialEK = MaterialAbschlagEK
                objR.Netto_Lohn = LohnEK
                objR.Aufschlag_Lohn = LohnAufschlag
                objR.Zuschlag_Lohn = LohnZuschlag
                objR.Zuschlag_LohnEK = LohnZuschlagEK
                objR.Abschlag_Lohn = LohnAbschlag
                objR.Abschlag_LohnEK = LohnAbschlagEK
                objR.Netto_Sonder = FremdEK
                objR.Aufschlag_Sonder = FremdAufschlag
                objR.Zuschlag_Sonder = FremdZuschlag
                objR.Zuschlag_SonderEK = FremdZuschlagEK
                objR.Abschlag_Sonder = FremdAbschlag
                objR.Abschlag_SonderEK = FremdAbschlagEK
                ' SonderBetrag receives the subcontract total including markups; the fixed branch
                ' has no counterpart for it.
                objR.SonderBetrag = Fremd
            End If

            ' Update has its own Try so that a failing write is ignored while the row keeps the
            ' new values in memory.
            Try
                KalkergAdapt.Update(objR) 'speichert in SQL-db
            Catch exKalk As Exception
                ' mach nichts
            End Try

        Catch ex As Exception
            ' mach nichts
        End Try

        KalkergAdapt = Nothing
    End Sub

    ''' <summary>
    ''' Retyped view of the base ParentPos, excluded from XML serialisation. The setter moves the
    ''' PositionenChanged subscription from the old order's cost monitoring to the new one, so only
    ''' one order's changes refresh this block.
    ''' </summary>
    <XmlIgnore()>
    Public Shadows Property ParentPos As clsBaseAuftragPosition
        Get
            Return CType(MyBase.ParentPos, clsBaseAuftragPosition)
        End Get
        Set(value As clsBaseAuftragPosition)
            ' Unsubscribe from the previous position's cost monitoring before the base value is
            ' replaced; an event subscription keeps the subscriber reachable from the publisher,
            ' so the old order would otherwise keep refreshing this block.
            If MyBase.ParentPos IsNot Nothing Then
                Dim Pos As clsBaseAuftragPosition = CType(MyBase.ParentPos, clsBaseAuftragPosition)
                If Pos.ParentPos.Projektauftrag IsNot Nothing Then
                    If Pos.ParentPos.Projektauftrag.Kostenueberwachung IsNot Nothing Then
                        RemoveHandler Pos.Projektauftrag.Kostenueberwachung.PositionenChanged, AddressOf KÜ_PosChanged
                    End If
                End If
            End If
            MyBase.ParentPos = value
            ' IsGesamtkalkulation is evaluated after the base value has been replaced, so it
            ' reflects the new position. Only overall-calculation blocks subscribe, because the
            ' Ist* figures fed by cost monitoring are non-zero only for them.
            If MyBase.ParentPos IsNot Nothing Then
                If Me.IsGesamtkalkulation Then
                    Dim Pos As clsBaseAuftragPosition = CType(MyBase.ParentPos, clsBaseAuftragPosition)
                    If Pos.Projektauftrag IsNot Nothing Then
                        If Pos.Projektauftrag.Kostenueberwachung IsNot Nothing Then
                            AddHandler Pos.Projektauftrag.Kostenueberwachung.PositionenChanged, AddressOf KÜ_PosChanged
                        End If
                    End If
                End If
            End If
            PropertyChanged("ParentPos")
        End Set
    End Property

    ''' <summary>
    ''' Any change in the cost-monitoring positions affects every Ist and Soll-Ist figure, so all
    ''' bindings are told to refresh.
    ''' </summary>
    Private Sub KÜ_PosChanged(Sender As Object)
        NotifyAllPropertiesChanged()
    End Sub

    ''' <summary>
    ''' Transfers the main, alternative and eventual calculation blocks of one position to another
    ''' using the same mode: material is rounded, labour is not, and material, labour and
    ''' subcontract parts are all taken over. Each block on both positions must be of this derived
    ''' type, or the CType casts throw.
    ''' </summary>
    Public Shared Shadows Sub WerteUebertragen(Ziel As clsBaseAuftragPosition,
                                               Quell As clsBaseAuftragPosition,
                                               Modus As ProjektRegieauftrag.Basis.clsKalkulationDetails.TypKalkWerteUebertragenModus)

        Dim W1 As clsKalkulationDetails = CType(Quell.KalkDetails, clsKalkulationDetails)
        Dim W2 As clsKalkulationDetails = CType(Ziel.KalkDetails, clsKalkulationDetails)
        WerteUebertragen(W2, W1, Modus, True, False, True, True, True)

        Dim W1Alt As clsKalkulationDetails = CType(Quell.KalkDetailsAlternativ, clsKalkulationDetails)
        Dim W2Alt As clsKalkulationDetails = CType(Ziel.KalkDetailsAlternativ, clsKalkulationDetails)
        WerteUebertragen(W2Alt, W1Alt, Modus, True, False, True, True, True)

        Dim W1Eventual As clsKalkulationDetails = CType(Quell.KalkDetailsEventual, clsKalkulationDetails)
        Dim W2Eventual As clsKalkulationDetails = CType(Ziel.KalkDetailsEventual, clsKalkulationDetails)
        WerteUebertragen(W2Eventual, W1Eventual, Modus, True, False, True, True, True)

    End Sub

    ''' <summary>
    ''' Runs the base transfer for the regular amounts, then applies the same mode to the DEL
    ''' material entries: mode 1 overwrites, 2 adds and 3 subtracts, per material kind. The entries
    ''' change only when MaterialÜbernehmen is set. Clone uses mode 1, the + operator mode 2 and the
    ''' - operator mode 3.
    ''' </summary>
    Public Shadows Shared Sub WerteUebertragen(ByVal Ziel As clsKalkulationDetails, _
                                       ByVal Quell As clsKalkulationDetails, _
                                       ByVal Modus As ProjektRegieauftrag.Basis.clsKalkulationDetails.TypKalkWerteUebertragenModus, _
                                       Optional MaterialRunden As Boolean = True, _
                                       Optional LohnRunden As Boolean = False, _
                                       Optional MaterialÜbernehmen As Boolean = True, _
                                       Optional LohnÜbernehmen As Boolean = True, _
                                       Optional FremdÜbernehmen As Boolean = True)

        ProjektRegieauftrag.Basis.clsKalkulationDetails.WerteUebertragen(Ziel, Quell, Modus, MaterialRunden, _
                            LohnRunden, MaterialÜbernehmen, LohnÜbernehmen, FremdÜbernehmen)
        ' W2 is only another name for Ziel.
        Dim W2 As clsKalkulationDetails = Ziel

        If Modus = 1 Then
            'Wenn MaterialÜbernehmen = "True" ist, dann DEL-Notizanteile überschreiben
            If MaterialÜbernehmen Then
                ' Each target entry is paired with the first source entry of the same material
                ' kind. First throws if the source lacks that kind; lists built by DELNotizAnteile
                ' all hold the same kinds, so a partner is found.
                For Each DELNotizAnteil_Ziel As clsDELNotizAnteil In (From s In W2.DELNotizAnteile Select s)
                    ' Copy of the loop variable for the lambda, so the query captures this
                    ' iteration's entry.
                    Dim DELNotizAnteil_Ziel_lokal As clsDELNotizAnteil = DELNotizAnteil_Ziel
                    Dim DELNotizAnteile_Quelle = Quell.DELNotizAnteile.Where(Function(s) s.MaterialArt = DELNotizAnteil_Ziel_lokal.MaterialArt).Select(Function(s) s)
                    ' Mode 1 copies the totals. For example, a source Menge of 4 and
                    ' MengeMalPreisbasis of 20 give the target the same 4 and 20, and so the same
                    ' derived Basispreis of 5.
                    DELNotizAnteil_Ziel.EKInklZuschlag = DELNotizAnteile_Quelle.First.EKInklZuschlag
                    DELNotizAnteil_Ziel.MengeMalBezugskosten = DELNotizAnteile_Quelle.First.MengeMalBezugskosten
                    DELNotizAnteil_Ziel.Menge = DELNotizAnteile_Quelle.First.Menge
                    DELNotizAnteil_Ziel.MengeMalPreisbasis = DELNotizAnteile_Quelle.First.MengeMalPreisbasis
                    DELNotizAnteil_Ziel.MengeMalGewicht = DELNotizAnteile_Quelle.First.MengeMalGewicht
                Next
            End If

        ElseIf Modus = 2 Then
            If MaterialÜbernehmen Then
                'Zu den DE-MIN-Tabellen des Ziels Anteile des Quells noch hinzuaddieren
                For Each DELNotizAnteil_Ziel As clsDELNotizAnteil In (From s In W2.DELNotizAnteile Select s)
                    Dim DELNotizAnteil_Ziel_lokal As clsDELNotizAnteil = DELNotizAnteil_Ziel
                    Dim DELNotizAnteil_Quelle As clsDELNotizAnteil = Quell.DELNotizAnteile.Where(Function(s) s.MaterialArt = DELNotizAnteil_Ziel_lokal.MaterialArt).Select(Function(s) s).First
                    ' Mode 2 adds the totals, so the derived averages become quantity-weighted.
                    ' Target Menge 2 with MengeMalPreisbasis 8 (Basispreis 4), plus source 4 and
                    ' 24 (Basispreis 6), gives 6 and 32, so Basispreis becomes 5.33.
                    DELNotizAnteil_Ziel.MengeMalBezugskosten += DELNotizAnteil_Quelle.MengeMalBezugskosten
                    DELNotizAnteil_Ziel.EKInklZuschlag += DELNotizAnteil_Quelle.EKInklZuschlag
                    DELNotizAnteil_Ziel.Menge += DELNotizAnteil_Quelle.Menge
                    DELNotizAnteil_Ziel.MengeMalGewicht += DELNotizAnteil_Quelle.MengeMalGewicht
                    DELNotizAnteil_Ziel.MengeMalPreisbasis += DELNotizAnteil_Quelle.MengeMalPreisbasis
                Next
            End If

        ElseIf Modus = 3 Then 'Minus
            If MaterialÜbernehmen Then
                'Zu den DE-MIN-Tabellen des Ziels Anteile des Quells abziehen
                For Each DELNotizAnteil_Ziel As clsDELNotizAnteil In (From s In W2.DELNotizAnteile Select s)
                    Dim DELNotizAnteil_Ziel_lokal As clsDELNotizAnteil = DELNotizAnteil_Ziel
                    Dim DELNotizAnteil_Quelle As clsDELNotizAnteil = Quell.DELNotizAnteile.Where(Function(s) s.MaterialArt = DELNotizAnteil_Ziel_lokal.MaterialArt).Select(Function(s) s).First
                    ' Mode 3 subtracts the source totals, e.g. target Menge 6 minus source 4
                    ' leaves 2; quantities turn negative when the source is larger.
                    DELNotizAnteil_Ziel.MengeMalBezugskosten -= DELNotizAnteil_Quelle.MengeMalBezugskosten
                    DELNotizAnteil_Ziel.EKInklZuschlag -= DELNotizAnteil_Quelle.EKInklZuschlag
                    DELNotizAnteil_Ziel.Menge -= DELNotizAnteil_Quelle.Menge
                    DELNotizAnteil_Ziel.MengeMalGewicht -= DELNotizAnteil_Quelle.MengeMalGewicht
                    DELNotizAnteil_Ziel.MengeMalPreisbasis -= DELNotizAnteil_Quelle.MengeMalPreisbasis
                Next
            End If
        End If

    End Sub


    ''' <summary>
    ''' Scales every amount, quantity and minute-based product of W1 in place; per-hour prices and
    ''' rates stay unscaled because they are averages. Material, Lohn and Fremd are rounded to
    ''' cents, and any cent left over against the rounded, scaled grand total is booked on the
    ''' largest part. Unlike the * operator, it changes W1 itself, does no per-part rounding balance
    ''' and leaves surcharges and discounts unrounded.
    ''' </summary>
    Public Shared Sub WerteMultiplizieren(W1 As clsKalkulationDetails, _
                                       ByVal Faktor As Double)

        With W1
            Dim alteMaterialSumme As Double
            Dim alteLohnSumme As Double
            Dim alteFremdSumme As Double

            ' Totals before scaling, needed for the rounded target sum that the three rounded
            ' parts are balanced against.
            alteMaterialSumme = .Material
            alteLohnSumme = .Lohn
            alteFremdSumme = .Fremd

            .MaterialEK = .MaterialEK * Faktor
            .MaterialRohstoffZuschlaege = .MaterialRohstoffZuschlaege * Faktor
            .MaterialRohstoffBeschaffungskosten = .MaterialRohstoffBeschaffungskosten * Faktor

            'Bei DEL-Notierung qty und pb mit Faktor mal nehmen
            For Each DELNotizAnteil As clsDELNotizAnteil In (From s In .DELNotizAnteile Select s)
                DELNotizAnteil.MengeMalBezugskosten = DELNotizAnteil.MengeMalBezugskosten * Faktor
                DELNotizAnteil.EKInklZuschlag = DELNotizAnteil.EKInklZuschlag * Faktor
                DELNotizAnteil.Menge = DELNotizAnteil.Menge * Faktor
                DELNotizAnteil.MengeMalGewicht = DELNotizAnteil.MengeMalGewicht * Faktor
                DELNotizAnteil.MengeMalPreisbasis = DELNotizAnteil.MengeMalPreisbasis * Faktor
            Next

            .MaterialAufschlag = .MaterialAufschlag * Faktor
            .MaterialZuschlag = .MaterialZuschlag * Faktor
            .MaterialZuschlagEK = .MaterialZuschlagEK * Faktor
            .MaterialAbschlag = .MaterialAbschlag * Faktor
            .MaterialAbschlagEK = .MaterialAbschlagEK * Faktor
            .Material = SetNachkomma(.Material * Faktor, 2)

            .LohnNetto = .LohnNetto * Faktor
            .LohnEK = .LohnEK * Faktor
            .LohnAufschlag = .LohnAufschlag * Faktor
            .LohnZuschlag = .LohnZuschlag * Faktor
            .LohnZuschlagEK = .LohnZuschlagEK * Faktor
            .LohnAbschlag = .LohnAbschlag * Faktor
            .LohnAbschlagEK = .LohnAbschlagEK * Faktor
            .Lohn = SetNachkomma(.Lohn * Faktor, 2)

            ' Minute-weighted products scale with the minutes, so the averages derived from them
            ' stay the same.
            .LohnMinuten = .LohnMinuten * Faktor
            .LohnMinutenMalPreisProLohnminute = .LohnMinutenMalPreisProLohnminute * Faktor
            .LohnMinutenMalLohnEK = .LohnMinutenMalLohnEK * Faktor
            .LohnMinutenMalLohngeb = .LohnMinutenMalLohngeb * Faktor
            .LohnMinutenMalLohnNetto = .LohnMinutenMalLohnNetto * Faktor

            .GemeinkostenMalLohnminuten = .GemeinkostenMalLohnminuten * Faktor
            .LohngebKostenMalLohnminuten = .LohngebKostenMalLohnminuten * Faktor

            .LohnStunden = .LohnStunden * Faktor
            .LohnStundenPreis = .LohnStundenPreis * Faktor
            .LohnGemeinKosten = .LohnGemeinKosten * Faktor
            .LohngebKostenEUR = .LohngebKostenEUR * Faktor

            .ArbeitswerteMinuten = .ArbeitswerteMinuten * Faktor
            .ArbeitswerteAnzahl = .ArbeitswerteAnzahl * Faktor
            '!!!!!!!!!!!!!!!!!!!!! PreisProStunde usw.: keine Multiplikation!
            .Ausloese = .Ausloese * Faktor
            .FremdEK = .FremdEK * Faktor
            .FremdAufschlag = .FremdAufschlag * Faktor
            .FremdZuschlag = .FremdZuschlag * Faktor
            .FremdZuschlagEK = .FremdZuschlagEK * Faktor
            .FremdAbschlag = .FremdAbschlag * Faktor
            .FremdAbschlagEK = .FremdAbschlagEK * Faktor
            .Fremd = SetNachkomma(.Fremd * Faktor, 2)

            .EURAbschlag = .EURAbschlag * Faktor
            .EURZuschlag = .EURZuschlag * Faktor

            'Anzeige der Nano-Differenzen vermeiden, die sich durch Multiplikation und daraus resultierende Rundung einschleichen könnten
            Dim SumNachMulti As Double
            ' Worked case: Material, Lohn and Fremd of 10.00 each with Faktor 1/3 give 3.33 each
            ' after rounding, which sums to 9.99, while the rounded scaled total is 10.00.
            SumNachMulti = SetNachkomma((alteLohnSumme + alteMaterialSumme + alteFremdSumme) * Faktor, 2)

            ' The difference goes to the largest of the three parts. Material wins ties with
            ' labour and subcontract, and subcontract wins a tie with labour. It is added both to
            ' that part's markup and to its total; in the example Material becomes 3.34 and
            ' MaterialAufschlag grows by 0.01.
            If SumNachMulti <> .Lohn + .Fremd + .Material Then
                If .Material >= .Lohn Then
                    If .Material >= .Fremd Then
                        .MaterialAufschlag = .MaterialAufschlag + SumNachMulti - (.Lohn + .Fremd + .Material)
                        ' The difference is recomputed here from the still unchanged totals, so
                        ' the markup line above and this line apply the same amount.
                        .Material = .Material + SumNachMulti - (.Lohn + .Fremd + .Material)
                    Else
                        .FremdAufschlag = .FremdAufschlag + SumNachMulti - (.Lohn + .Fremd + .Material)
                        .Fremd = .Fremd + SumNachMulti - (.Lohn + .Fremd + .Material)
                    End If
                Else
                    If .Lohn > .Fremd Then
                        .LohnAufschlag = .LohnAufschlag + SumNachMulti - (.Lohn + .Fremd + .Material)
                        .Lohn = .Lohn + SumNachMulti - (.Lohn + .Fremd + .Material)
                    Else
                        .FremdAufschlag = .FremdAufschlag + SumNachMulti - (.Lohn + .Fremd + .Material)
                        .Fremd = .Fremd + SumNachMulti - (.Lohn + .Fremd + .Material)
                    End If
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' The copy is a new block on the same parent position with VAT id 0, filled with transfer mode
    ''' 1, so the DEL totals are copied too.
    ''' </summary>
    Public Overrides Function Clone() As ProjektRegieauftrag.Basis.clsKalkulationDetails
        Dim Ziel As clsKalkulationDetails = New clsKalkulationDetails(0, ParentPos)
        WerteUebertragen(Ziel, Me, 1)
        Return Ziel
    End Function

    ''' <summary>
    ''' Sum of two blocks: clones W1 and adds W2 with mode 2; the result is a new block, and W1 is
    ''' only read through Clone.
    ''' </summary>
    Public Shared Operator +(W1 As clsKalkulationDetails, W2 As clsKalkulationDetails)
        Dim Ziel As clsKalkulationDetails = CType(W1.Clone, clsKalkulationDetails)
        WerteUebertragen(Ziel, W2, 2)
        Return Ziel
    End Operator

    ''' <summary>
    ''' Difference of two blocks: a clone of W1 with W2 subtracted through mode 3.
    ''' </summary>
    Public Shared Operator -(W1 As clsKalkulationDetails, W2 As clsKalkulationDetails)
        Dim Ziel As clsKalkulationDetails = CType(W1.Clone, clsKalkulationDetails)
        WerteUebertragen(Ziel, W2, 3)
        Return Ziel
    End Operator

    ''' <summary>
    ''' Scaled copy, following WerteMultiplizieren but working on a clone. It rounds material
    ''' surcharges and discounts to cents, and it runs clsRundung's balance for the material and
    ''' labour parts before the grand-total cent balance. Per-hour prices, rates and percentages are
    ''' not scaled.
    ''' </summary>
    Public Shared Operator *(W1 As clsKalkulationDetails, Faktor As Double)
        Dim W3 As clsKalkulationDetails = CType(W1.Clone, clsKalkulationDetails)

        With W3
            Dim alteMaterialSumme As Double
            Dim alteLohnSumme As Double
            Dim alteFremdSumme As Double

            alteMaterialSumme = .Material
            alteLohnSumme = .Lohn
            alteFremdSumme = .Fremd

            .MaterialEK = .MaterialEK * Faktor
            .MaterialRohstoffZuschlaege = .MaterialRohstoffZuschlaege * Faktor
            .MaterialRohstoffBeschaffungskosten = .MaterialRohstoffBeschaffungskosten * Faktor

            'Bei DEL-Notierung qty und pb mit Faktor mal nehmen
            For Each DELNotizAnteil As clsDELNotizAnteil In (From s In .DELNotizAnteile Select s)
                DELNotizAnteil.MengeMalBezugskosten = DELNotizAnteil.MengeMalBezugskosten * Faktor
                DELNotizAnteil.EKInklZuschlag = DELNotizAnteil.EKInklZuschlag * Faktor
                DELNotizAnteil.Menge = DELNotizAnteil.Menge * Faktor
                DELNotizAnteil.MengeMalGewicht = DELNotizAnteil.MengeMalGewicht * Faktor
                DELNotizAnteil.MengeMalPreisbasis = DELNotizAnteil.MengeMalPreisbasis * Faktor
            Next


            .MaterialAufschlag = .MaterialAufschlag * Faktor
            .MaterialZuschlag = SetNachkomma(.MaterialZuschlag * Faktor, 2)
            .MaterialZuschlagEK = SetNachkomma(.MaterialZuschlagEK * Faktor, 2)
            .MaterialAbschlag = SetNachkomma(.MaterialAbschlag * Faktor, 2)
            .MaterialAbschlagEK = SetNachkomma(.MaterialAbschlagEK * Faktor, 2)
            .Material = SetNachkomma(.Material * Faktor, 2)

            If W1.ParentPos IsNot Nothing AndAlso W1.ParentPos.OhneBerechnung = True Then
                'Kein Rundungsausgleich; sonst würden die Ursprungswerte auch modifiziert
            Else
                ' Gives the rounded Material total, 2 decimals and the four material parts to
                ' clsRundung.RundungsdifferenzAusgleichen with the ErstRundenDannSummieren
                ' variant.
                clsRundung.RundungsdifferenzAusgleichen(clsRundung.TypRundungsvariante.ErstRundenDannSummieren,
                                             .Material, 2, .MaterialEK, .MaterialAufschlag, .MaterialZuschlag, .MaterialAbschlag)
            End If

            .LohnNetto = .LohnNetto * Faktor
            .LohnEK = .LohnEK * Faktor
            .LohnAufschlag = .LohnAufschlag * Faktor
            .LohnZuschlag = .LohnZuschlag * Faktor
            .LohnZuschlagEK = .LohnZuschlagEK * Faktor
            .LohnAbschlag = .LohnAbschlag * Faktor
            .LohnAbschlagEK = .LohnAbschlagEK * Faktor
            .Lohn = SetNachkomma(.Lohn * Faktor, 2)

            ' Work-value counts are scaled before the labour balance here, while
            ' WerteMultiplizieren scales them later; the order does not change the values.
            .ArbeitswerteAnzahl = .ArbeitswerteAnzahl * Faktor
            .ArbeitswerteMinuten = .ArbeitswerteMinuten * Faktor

            If W1.ParentPos IsNot Nothing AndAlso W1.ParentPos.OhneBerechnung = True Then
                'Kein Rundungsausgleich; sonst würden die Ursprungswerte auch modifiziert
            Else
                ' The same balancing call for labour, using the rounded Lohn total and its four
                ' parts.
                clsRundung.RundungsdifferenzAusgleichen(clsRundung.TypRundungsvariante.ErstRundenDannSummieren, _
                                                .Lohn, 2, .LohnEK, .LohnAufschlag, .LohnZuschlag, .LohnAbschlag)
            End If

            .LohnMinuten = .LohnMinuten * Faktor
            .LohnMinutenMalPreisProLohnminute = .LohnMinutenMalPreisProLohnminute * Faktor
            .LohnMinutenMalLohnEK = .LohnMinutenMalLohnEK * Faktor
            .LohnMinutenMalLohngeb = .LohnMinutenMalLohngeb * Faktor
            .LohnMinutenMalLohnNetto = .LohnMinutenMalLohnNetto * Faktor

            .GemeinkostenMalLohnminuten = .GemeinkostenMalLohnminuten * Faktor
            .LohngebKostenMalLohnminuten = .LohngebKostenMalLohnminuten * Faktor

            .LohnStunden = .LohnStunden * Faktor
            .LohnStundenPreis = .LohnStundenPreis * Faktor
            .LohnGemeinKosten = .LohnGemeinKosten * Faktor
            .LohngebKostenEUR = .LohngebKostenEUR * Faktor

            '!!!!!!!!!!!!!!!!!!!!! PreisProStunde usw.: keine Multiplikation!
            .Ausloese = .Ausloese * Faktor
            .FremdEK = .FremdEK * Faktor
            .FremdAufschlag = .FremdAufschlag * Faktor
            .FremdZuschlag = .FremdZuschlag * Faktor
            .FremdZuschlagEK = .FremdZuschlagEK * Faktor
            .FremdAbschlag = .FremdAbschlag * Faktor
            .FremdAbschlagEK = .FremdAbschlagEK * Faktor
            .Fremd = SetNachkomma(.Fremd * Faktor, 2)

            .EURAbschlag = .EURAbschlag * Faktor
            .EURZuschlag = .EURZuschlag * Faktor

            'Anzeige der Nano-Differenzen vermeiden, die sich durch Multiplikation und daraus resultierende Rundung einschleichen könnten
            Dim SumNachMulti As Double
            ' Same cent balance as in WerteMultiplizieren, applied to the clone.
            SumNachMulti = SetNachkomma((alteLohnSumme + alteMaterialSumme + alteFremdSumme) * Faktor, 2)

            If SumNachMulti <> .Lohn + .Fremd + .Material Then
                If .Material >= .Lohn Then
                    If .Material >= .Fremd Then
                        .MaterialAufschlag = .MaterialAufschlag + SumNachMulti - (.Lohn + .Fremd + .Material)
                        .Material = .Material + SumNachMulti - (.Lohn + .Fremd + .Material)
                    Else
                        .FremdAufschlag = .FremdAufschlag + SumNachMulti - (.Lohn + .Fremd + .Material)
                        .Fremd = .Fremd + SumNachMulti - (.Lohn + .Fremd + .Material)
                    End If
                Else
                    If .Lohn > .Fremd Then
                        .LohnAufschlag = .LohnAufschlag + SumNachMulti - (.Lohn + .Fremd + .Material)
                        .Lohn = .Lohn + SumNachMulti - (.Lohn + .Fremd + .Material)
                    Else
                        .FremdAufschlag = .FremdAufschlag + SumNachMulti - (.Lohn + .Fremd + .Material)
                        .Fremd = .Fremd + SumNachMulti - (.Lohn + .Fremd + .Material)
                    End If
                End If
            End If

        End With

        Return W3

    End Operator

    ''' <summary>
    ''' Discount amount subtracted in DB; it notifies through the base PropertyChanged overload with
    ''' False as its second argument, not through this class's single-argument override.
    ''' </summary>
    Private _Nachlass As Double = 0
    Public Property Nachlass() As Double
        Get
            Return _Nachlass
        End Get
        Set(value As Double)
            _Nachlass = value
            MyBase.PropertyChanged("Nachlass", False)
        End Set
    End Property

    ''' <summary>
    ''' Margin reduction that is added unchanged to DBIst; it is not part of DB.
    ''' </summary>
    Private _DBMinderung As Double
    Public Property DBMinderung() As Double
        Get
            Return _DBMinderung
        End Get
        Set(value As Double)
            _DBMinderung = value
            PropertyChanged("DBMinderung")
        End Set
    End Property

    ''' <summary>
    ''' Actual markup: the planned labour markup is used until actual hours exist, then
    ''' IstLohnAufschlag; material, subcontract and temp-worker markups are added in both cases.
    ''' </summary>
    Public ReadOnly Property AufschlagIst As Double
        Get
            Return IIf(IstStunden = 0, LohnAufschlag, IstLohnAufschlag) + MaterialAufschlag + FremdAufschlag + LeiharbeiterAufschlag
        End Get
    End Property

    ''' <summary>
    ''' First term: extra or missing hours (IstStunden − LohnStunden) valued at overhead plus
    ''' allowance per hour. Second term: the hourly price minus the allowance, divided by (1 +
    ''' overhead% + wage-cost%) to get the net wage, multiplied by overhead% and by the planned
    ''' hours. E.g. price 72, allowance 0 and rates 0.3 and 0.2 give 72/1.5·0.3 = 14.4 per planned
    ''' hour.
    ''' </summary>
    Public ReadOnly Property IstLohnAufschlag As Double
        Get
            Return (GemeinkostenSchnitt + AusloeseSchnitt) * (IstStunden - LohnStunden) + ((LohnStundenPreisSchnitt - AusloeseSchnitt) / (1 + GemeinkostenProzentSchnitt + LohnGebKostenProzentSchnitt)) * GemeinkostenProzentSchnitt * LohnStunden
        End Get
    End Property

    ''' <summary>
    ''' Actual margin: actual markups, euro surcharge and discount and DBMinderung, minus cash
    ''' discount, plus planned minus actual hours valued at the average hourly price. Without actual
    ''' hours the hour term is 0; 40 planned and 45 actual hours at 60 per hour lower the margin by
    ''' 300.
    ''' </summary>
    Public ReadOnly Property DBIst As Double
        Get
            Return AufschlagIst + EURZuschlag + EURAbschlag + DBMinderung - SkontoBetrag + (LohnStundenPlusLohnMinuten - IIf(IstStunden > 0, IstStunden, LohnStundenPlusLohnMinuten)) * PreisProStundeSchnitt
        End Get
    End Property

    ''' <summary>
    ''' Planned selling total minus actual costs from cost monitoring; equals the selling total for
    ''' blocks that are not an overall calculation.
    ''' </summary>
    Public ReadOnly Property DBSollIst As Double
        Get
            Return Summe - IstSummeKosten
        End Get
    End Property

    ''' <summary>
    ''' Per actual hour; without actual hours the plain amount is returned instead of a rate.
    ''' </summary>
    Public ReadOnly Property DBSollIstProStunde As Double
        Get
            If IstStunden > 0 Then
                Return DBSollIst / IstStunden
            Else
                Return DBSollIst
            End If
        End Get
    End Property

    ''' <summary>
    ''' Each read returns the same collection instance, cleared and refilled with the three planned
    ''' purchase amounts, so a chart bound to it once sees updates through the collection's change
    ''' notifications.
    ''' </summary>
    Private objSollIstDiagrammEKSollCollection As ObservableCollection(Of clsSollIstDiagrammPunkt)
    Public ReadOnly Property SollIstDiagrammEKSollCollection() As ObservableCollection(Of clsSollIstDiagrammPunkt)
        Get
            If objSollIstDiagrammEKSollCollection Is Nothing Then
                objSollIstDiagrammEKSollCollection = New ObservableCollection(Of clsSollIstDiagrammPunkt)
            Else
                objSollIstDiagrammEKSollCollection.Clear()
            End If
            objSollIstDiagrammEKSollCollection.Add(New clsSollIstDiagrammPunkt("Material", MaterialEK))
            objSollIstDiagrammEKSollCollection.Add(New clsSollIstDiagrammPunkt("Lohn", LohnEK))
            objSollIstDiagrammEKSollCollection.Add(New clsSollIstDiagrammPunkt("Sonder", FremdEK))
            Return objSollIstDiagrammEKSollCollection
        End Get
    End Property

    ''' <summary>
    ''' Actual counterpart from cost monitoring, all zeros unless this block is an overall
    ''' calculation.
    ''' </summary>
    Private objSollIstDiagrammEKIstCollection As ObservableCollection(Of clsSollIstDiagrammPunkt)
    Public ReadOnly Property SollIstDiagrammEKIstCollection() As ObservableCollection(Of clsSollIstDiagrammPunkt)
        Get
            If objSollIstDiagrammEKIstCollection Is Nothing Then
                objSollIstDiagrammEKIstCollection = New ObservableCollection(Of clsSollIstDiagrammPunkt)
            Else
                objSollIstDiagrammEKIstCollection.Clear()
            End If
            objSollIstDiagrammEKIstCollection.Add(New clsSollIstDiagrammPunkt("Material", IstMaterialKosten))
            objSollIstDiagrammEKIstCollection.Add(New clsSollIstDiagrammPunkt("Lohn", IstLohnKosten))
            objSollIstDiagrammEKIstCollection.Add(New clsSollIstDiagrammPunkt("Sonder", IstSonderKosten))
            Return objSollIstDiagrammEKIstCollection
        End Get
    End Property

    ''' <summary>
    ''' Selling totals per part, built the same way.
    ''' </summary>
    Private objSollIstDiagrammVKCollection As ObservableCollection(Of clsSollIstDiagrammPunkt)
    Public ReadOnly Property SollIstDiagrammVKCollection() As ObservableCollection(Of clsSollIstDiagrammPunkt)
        Get
            If objSollIstDiagrammVKCollection Is Nothing Then
                objSollIstDiagrammVKCollection = New ObservableCollection(Of clsSollIstDiagrammPunkt)
            Else
                objSollIstDiagrammVKCollection.Clear()
            End If
            objSollIstDiagrammVKCollection.Add(New clsSollIstDiagrammPunkt("Material", Material))
            objSollIstDiagrammVKCollection.Add(New clsSollIstDiagrammPunkt("Lohn", Lohn))
            objSollIstDiagrammVKCollection.Add(New clsSollIstDiagrammPunkt("Sonder", Fremd))
            Return objSollIstDiagrammVKCollection
        End Get
    End Property

    ''' <summary>
    ''' Margin = total markup + euro surcharge + euro discount − special costs − Nachlass − cash
    ''' discount. Surcharges and discounts are then added in full, only their markup share, or not
    ''' at all, according to the order's MitZuschlaegen and MitAbschlaegen. The value builds up in
    ''' the property name itself; ParentPos and its Projektauftrag must be set.
    ''' </summary>
    Public Shadows ReadOnly Property DB() As Double
        Get
            DB = SummeAufschlag + EURZuschlag + EURAbschlag - Sonderkosten - Nachlass - SkontoBetrag

            Select Case ParentPos.Projektauftrag.MitZuschlaegen
                Case clsProjektauftrag.TypZuAbschlagDBBeachtung.KomplettBerücksichtigen
                    DB += SummeZuschlag
                Case clsProjektauftrag.TypZuAbschlagDBBeachtung.NurAufschlaganteilBerücksichtigen
                    DB += SummeZuschlagAufschlagAnteil
            End Select

            Select Case ParentPos.Projektauftrag.MitAbschlaegen
                Case clsProjektauftrag.TypZuAbschlagDBBeachtung.KomplettBerücksichtigen
                    DB += SummeAbschlag
                Case clsProjektauftrag.TypZuAbschlagDBBeachtung.NurAufschlaganteilBerücksichtigen
                    DB += SummeAbschlagAufschlagAnteil
            End Select

        End Get
    End Property

    ''' <summary>
    ''' Margin per planned hour; with zero hours it divides by 1, which returns the plain margin.
    ''' </summary>
    Public Shadows ReadOnly Property DBProStunde() As Double
        Get
            Return DB() / IIf(LohnStundenPlusLohnMinuten = 0, 1, LohnStundenPlusLohnMinuten)
        End Get
    End Property

    ''' <summary>
    ''' The hours are inflated by the labour surcharge ratio LohnZuschlag/(LohnEK + LohnAufschlag).
    ''' E.g. DB 1000, 20 hours and a surcharge of 100 on 800 + 200 give 20·1.1 = 22 hours, or 45.45
    ''' per hour. LohnEK is replaced by 1 when it is 0 or equal to −LohnAufschlag.
    ''' </summary>
    Public ReadOnly Property DBProStundeMitZuschlag() As Double
        Get
            Return DB() / IIf(LohnStundenPlusLohnMinuten = 0, 1, LohnStundenPlusLohnMinuten * (1 + LohnZuschlag / (IIf(LohnEK = 0 OrElse LohnEK = -LohnAufschlag, 1, LohnEK) + LohnAufschlag)))
        End Get
    End Property

    ''' <summary>
    ''' Falls back to the planned per-hour value until actual hours are booked.
    ''' </summary>
    Public ReadOnly Property DBProStundeIst() As Double
        Get
            If IstStunden <> 0 Then
                Return DBIst() / IIf(IstStunden = 0, 1, IstStunden)
            Else
                Return DBProStunde()
            End If
        End Get
    End Property

    ''' <summary>
    ''' Actual hours inflated by the same surcharge ratio; without actual hours the planned value is
    ''' used.
    ''' </summary>
    Public ReadOnly Property DBProStundeMitZuschlagIst() As Double
        Get
            If IstStunden <> 0 Then
                Return DBIst() / (IstStunden * (1 + LohnZuschlag / (IIf(LohnEK = 0, 1, LohnEK) + LohnAufschlag)))
            Else
                Return DBProStundeMitZuschlag()
            End If
        End Get
    End Property


    ''' <summary>
    ''' Built on first read with one zeroed entry per material kind, from Kupfer up to enum value 33
    ''' in ascending order. The field is assigned only here, and Init resets the entries rather than
    ''' the list.
    ''' </summary>
    Private objDELNotizAnteile As ObservableCollection(Of clsDELNotizAnteil)
    Public ReadOnly Property DELNotizAnteile() As ObservableCollection(Of clsDELNotizAnteil)
        Get
            If objDELNotizAnteile Is Nothing Then
                objDELNotizAnteile = New ObservableCollection(Of clsDELNotizAnteil)
                For enuMatArt As clsAuftrag_DEL_Notierung.TypDELNotizMaterialien = clsAuftrag_DEL_Notierung.TypDELNotizMaterialien.Kupfer To CType(33, clsAuftrag_DEL_Notierung.TypDELNotizMaterialien)
                    objDELNotizAnteile.Add(New clsDELNotizAnteil(enuMatArt, 0, 0, 0, 0))
                Next
            End If
            Return objDELNotizAnteile
        End Get
    End Property

    ''' <summary>
    ''' Quotient with a zero-denominator guard that returns 0.
    ''' </summary>
    Private Function SaveCalcProzent(ByVal Z As Double, ByVal N As Double) As Double
        If N <> 0 Then
            Return Z / N
        Else
            Return 0
        End If
    End Function

    ' Aufschlagfaktor
    Public Property MaterialMultiSchnitt() As Double
        Get
            ' Markup factor 1 + markup/purchase, e.g. EK 100 with markup 25 gives 1.25; 0 without
            ' a purchase amount.
            If MaterialEK <> 0 Then
                Return 1 + (MaterialAufschlag / MaterialEK)
            Else
                Return 0
            End If
        End Get
        Set(ByVal Value As Double)
            ' The setter acts only when a parent position exists and its collection allows
            ' editing; otherwise the value is dropped.
            If ParentPos IsNot Nothing AndAlso ParentPos.ParentPositionCollection.AllowEdit Then

                ' Group rows (hierarchy levels and package starts) push the change down. Faktor is
                ' the ratio of the new factor to the current one, e.g. 1.5 over 1.25 gives 1.2,
                ' and each qualifying position's multiplier is scaled by it.
                If ParentPos.IsHierarchiestufe OrElse ParentPos.IsPaketAnfang Then
                    Dim AktPos As clsAuftragPosition
                    Dim Faktor As Double
                    Faktor = Value / MaterialMultiSchnitt
                    ' A package includes its own start row in the walk; a hierarchy level starts
                    ' with the next position.
                    If ParentPos.IsPaketAnfang Then
                        AktPos = CType(ParentPos, clsAuftragPosition)
                    Else
                        AktPos = CType(ParentPos.NextPosition, clsAuftragPosition)
                    End If

                    ' Walks forward while positions lie below the level in the hierarchy, or, for
                    ' a package, until the package end row has been handled.
                    While Not AktPos Is Nothing AndAlso (AktPos.HierarchieKleiner(ParentPos) OrElse ParentPos.IsPaketAnfang)
                        ' Overall-calculation rows are skipped unless they have a fixed price.
                        ' Rows with sub-positions change only when the global AUFTR_UPosKalk
                        ' setting is on.
                        If AktPos.Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.Gesamtkalkulation Or AktPos.Fixpreis Then
                            If Not AktPos.HatUnterPos OrElse clsProjektauftrag.GlobaleVorgaben.AUFTR_UPosKalk Then
                                ' The cache is created before the multiplier changes. Rows with
                                ' sub-positions scale Multi and leaf rows scale MultiDirekt; the
                                ' direct surcharge group is cleared either way.
                                AktPos.CreateKalkDatenCache()
                                If AktPos.HatUnterPos Then
                                    AktPos.Multi = AktPos.Multi * Faktor
                                Else
                                    AktPos.MultiDirekt = AktPos.MultiDirekt * Faktor
                                End If
                                AktPos.ZuschlagGruppeDirekt = ""
                            End If
                        End If
                        If ParentPos.IsPaketAnfang AndAlso CType(AktPos, clsBaseAuftragPosition).IsPaketEnde Then Exit While
                        AktPos = CType(AktPos.NextPosition, clsAuftragPosition)
                    End While
                Else
                    ' A single position takes the new factor directly.
                    ParentPos.MultiDirekt = Value
                End If
                Dim PosCol As clsPositionCollection = TryCast(ParentPos.ParentPositionCollection, clsPositionCollection)
                ' The whole order is recalculated afterwards, so its totals reflect the new
                ' multipliers.
                If PosCol IsNot Nothing Then PosCol.AuftragKalkulieren(True)
            End If
        End Set
    End Property


    ''' <summary>
    ''' Planned hours inflated by the labour surcharge ratio, the same expression used in the
    ''' DBProStundeMitZuschlag divisor.
    ''' </summary>
    Public ReadOnly Property LohnMinutenMitAufschlag() As Double
        Get
            Return LohnStundenPlusLohnMinuten * (1 + LohnZuschlag / (IIf(LohnEK = 0, 1, LohnEK) + LohnAufschlag))
        End Get
    End Property


    ''' <summary>
    ''' Minute-weighted average price per labour minute. Without minutes, the order's preset
    ''' per-minute rate is used; any exception, such as a missing parent position, yields 0.
    ''' </summary>
    Public Overrides ReadOnly Property PreisProLohnminuteSchnitt As Double
        Get
            Try
                If LohnMinuten <> 0 Then
                    Return LohnMinutenMalPreisProLohnminute / LohnMinuten
                Else
                    Return ParentPos.Projektauftrag.MontageDMProMin
                End If
            Catch
                Return 0
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Without minutes, the hourly price (preset rate·60) is split in the ratio 100 : wage-cost% :
    ''' overhead%. With 1.2 per minute, 20 % and 30 %, overhead is 72/150·30 = 14.4;
    ''' LohnNettoSchnitt then gives 48 and LohnGebKostenSchnitt 9.6, and the three sum to 72.
    ''' </summary>
    Public Overrides ReadOnly Property GemeinkostenSchnitt As Double
        Get
            Try
                If LohnMinuten <> 0 Then
                    Return MyBase.GemeinkostenSchnitt()
                Else
                    With ParentPos.Projektauftrag
                        Return (.MontageDMProMin * 60) / (100 + .LohngebundeneKostenVorgabe + .GemeinkostenVorgabe) * .GemeinkostenVorgabe
                    End With
                End If
            Catch
                Return 0
            End Try
        End Get
    End Property

    ''' <summary>
    ''' LohnMinuten = Nothing compares with 0, the Double default. In that case the order's preset
    ''' overhead percentage is returned as a fraction, e.g. 30 becomes 0.3.
    ''' </summary>
    Public Overrides ReadOnly Property GemeinkostenProzentSchnitt As Double
        Get
            If LohnMinuten = Nothing Then
                Return ParentPos.Projektauftrag.GemeinkostenVorgabe / 100
            Else
                Return MyBase.GemeinkostenProzentSchnitt
            End If
        End Get
    End Property

    ''' <summary>
    ''' Same fallback for the wage-related cost percentage, e.g. 20 becomes 0.2; exceptions yield 0.
    ''' </summary>
    Public Overrides Property LohnGebKostenProzentSchnitt As Double
        Get
            Try
                If LohnMinuten <> Nothing Then
                    Return MyBase.LohnGebKostenProzentSchnitt
                Else
                    Return ParentPos.Projektauftrag.LohngebundeneKostenVorgabe / 100
                End If
            Catch
                Return 0
            End Try
        End Get
        Set(value As Double)
            'Zur Aktualisierung des Properties im Textbox-Binding
        End Set
    End Property

    ''' <summary>
    ''' Net wage share of the preset hourly price; with the example values, 72·100/150 = 48.
    ''' </summary>
    Public Overrides ReadOnly Property LohnNettoSchnitt() As Double
        Get
            If LohnMinuten <> 0 Then
                Return MyBase.LohnNettoSchnitt
            Else
                With ParentPos.Projektauftrag
                    Return (.MontageDMProMin * 60 * 100) / (100 + .LohngebundeneKostenVorgabe + .GemeinkostenVorgabe)
                End With

            End If
        End Get
    End Property


    ''' <summary>
    ''' Wage-related cost per hour; with the example values, 72/150·20 = 9.6; exceptions yield 0.
    ''' </summary>
    Public Overrides ReadOnly Property LohnGebKostenSchnitt As Double
        Get
            Try
                If LohnMinuten <> 0 Then
                    Return MyBase.LohnGebKostenSchnitt
                Else
                    With ParentPos.Projektauftrag
                        Return (.MontageDMProMin * 60) / (100 + .LohngebundeneKostenVorgabe + .GemeinkostenVorgabe) * .LohngebundeneKostenVorgabe
                    End With
                End If
            Catch
                Return 0
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Hourly cost price, net wage plus wage-related costs; with the example values, 72/150·120 =
    ''' 57.6. Returns 0 when the position has no order.
    ''' </summary>
    Public Overrides ReadOnly Property LohnEKSchnitt() As Double
        Get
            If LohnMinuten <> 0 Then
                Return MyBase.LohnEKSchnitt
            Else
                If ParentPos.Projektauftrag IsNot Nothing Then
                    With ParentPos.Projektauftrag
                        Return (.MontageDMProMin * 60) / (100 + .LohngebundeneKostenVorgabe + .GemeinkostenVorgabe) * (100 + .LohngebundeneKostenVorgabe)
                    End With
                Else
                    Return 0
                End If
            End If
        End Get

    End Property

    ' wird für Soll-Ist-Vergleichs-Kalkulation benötigt
    ' "Soll" -> EK-Kalkulation,    "Ist" -> VK aus Kostenübersicht = mit Zuschlag
    Public ReadOnly Property IstMaterialKosten() As Double
        Get
            ' Actual amounts come from the order's cost monitoring, and only for
            ' overall-calculation blocks; every other block reports 0, so its Soll-Ist differences
            ' equal the planned values.
            If ParentPos IsNot Nothing AndAlso ParentPos.Projektauftrag IsNot Nothing AndAlso IsGesamtkalkulation Then
                Return ParentPos.Projektauftrag.Kostenueberwachung.SummeMaterial
            End If
            Return 0
        End Get
    End Property

    ' wird für Soll-Ist-Vergleichs-Kalkulation benötigt
    Public ReadOnly Property AbweichungSollIstMaterialKosten() As Double
        Get
            ' Planned purchase minus actual material cost; positive when the actual cost is below
            ' plan.
            Return MaterialEK - IstMaterialKosten
        End Get
    End Property

    ' wird für Soll-Ist-Vergleichs-Kalkulation benötigt
    Public ReadOnly Property AbweichungSollIstMaterialKostenProzent() As Double
        Get
            ' A ratio, not a difference: an actual 1200 against a planned 1000 gives 1.2; 0
            ' without a planned amount.
            If MaterialEK <> 0 Then
                Return IstMaterialKosten / MaterialEK
            Else
                Return 0
            End If
        End Get
    End Property

    ' wird für Soll-Ist-Vergleichs-Kalkulation benötigt
    Public ReadOnly Property AbweichungSollIstMaterialKostenVK() As Double
        Get
            ' Compared against the selling total instead of the purchase amount.
            Return Material - IstMaterialKosten
        End Get
    End Property

    ' wird für Soll-Ist-Vergleichs-Kalkulation benötigt
    Public ReadOnly Property AbweichungSollIstMaterialKostenVKProzent() As Double
        Get
            If Material <> 0 Then
                Return IstMaterialKosten / Material
            Else
                Return 0
            End If
        End Get
    End Property

    ' wird für Soll-Ist-Vergleichs-Kalkulation benötigt
    ' "Soll" -> EK-Kalkulation,    "Ist" -> VK aus Kostenübersicht = mit Zuschlag
    Public ReadOnly Property IstLohnKosten() As Double
        Get
            ' Labour actuals, under the same conditions as material.
            If ParentPos IsNot Nothing AndAlso ParentPos.Projektauftrag IsNot Nothing AndAlso IsGesamtkalkulation Then
                Return ParentPos.Projektauftrag.Kostenueberwachung.SummeLohn
            End If
            Return 0
        End Get
    End Property

    ' wird für Soll-Ist-Vergleichs-Kalkulation benötigt
    Public ReadOnly Property AbweichungSollIstLohnKosten() As Double
        Get
            Return LohnEK - IstLohnKosten
        End Get
    End Property

    ' wird für Soll-Ist-Vergleichs-Kalkulation benötigt
    Public ReadOnly Property AbweichungSollIstLohnKostenProzent() As Double
        Get
            ' Ratio of actual to planned labour cost; 0 without a planned amount.
            If LohnEK <> 0 Then
                Return IstLohnKosten / LohnEK
            Else
                Return 0
            End If
        End Get
    End Property

    ' wird für Soll-Ist-Vergleichs-Kalkulation benötigt
    Public ReadOnly Property AbweichungSollIstLohnKostenVK() As Double
        Get
            Return Lohn - IstLohnKosten
        End Get
    End Property

    ' wird für Soll-Ist-Vergleichs-Kalkulation benötigt
    Public ReadOnly Property AbweichungSollIstLohnKostenVKProzent() As Double
        Get
            If Lohn <> 0 Then
                Return IstLohnKosten / Lohn
            Else
                Return 0
            End If
        End Get
    End Property

    ' wird für Soll-Ist-Vergleichs-Kalkulation benötigt
    ' "Soll" -> EK-Kalkulation,    "Ist" -> VK aus Kostenübersicht = mit Zuschlag
    Public ReadOnly Property IstSonderKosten() As Double
        Get
            ' Subcontract actuals, under the same conditions.
            If ParentPos IsNot Nothing AndAlso ParentPos.Projektauftrag IsNot Nothing AndAlso IsGesamtkalkulation Then
                Return ParentPos.Projektauftrag.Kostenueberwachung.SummeSonder
            End If
            Return 0
        End Get
    End Property

    ' wird für Soll-Ist-Vergleichs-Kalkulation benötigt
    Public ReadOnly Property AbweichungSollIstSonderKosten() As Double
        Get
            Return FremdEK - IstSonderKosten
        End Get
    End Property

    ' wird für Soll-Ist-Vergleichs-Kalkulation benötigt
    Public ReadOnly Property AbweichungSollIstSonderKostenProzent() As Double
        Get
            ' Ratio of actual to planned subcontract cost; 0 without a planned amount.
            If FremdEK <> 0 Then
                Return IstSonderKosten / FremdEK
            Else
                Return 0
            End If
        End Get
    End Property

    ' wird für Soll-Ist-Vergleichs-Kalkulation benötigt
    Public ReadOnly Property AbweichungSollIstSonderKostenVK() As Double
        Get
            Return Fremd - IstSonderKosten
        End Get
    End Property

    ' wird für Soll-Ist-Vergleichs-Kalkulation benötigt
    Public ReadOnly Property AbweichungSollIstSonderKostenVKProzent() As Double
        Get
            If Fremd <> 0 Then
                Return IstSonderKosten / Fremd
            Else
                Return 0
            End If
        End Get
    End Property



    ' wird für Soll-Ist-Vergleichs-Kalkulation benötigt
    ' "Soll" -> EK-Kalkulation,    "Ist" -> VK aus Kostenübersicht = mit Zuschlag
    Public ReadOnly Property IstSummeKosten() As Double
        Get
            ' Sum of the three actual cost kinds; each summand already applies the same conditions
            ' itself.
            If ParentPos IsNot Nothing AndAlso ParentPos.Projektauftrag IsNot Nothing AndAlso IsGesamtkalkulation Then
                Return IstLohnKosten + IstMaterialKosten + IstSonderKosten
            End If
            Return 0
        End Get
    End Property

    ' wird für Soll-Ist-Vergleichs-Kalkulation benötigt
    Public ReadOnly Property AbweichungSollIstSummeKosten() As Double
        Get
            ' Planned total purchase minus total actual cost.
            Return SummeEK - IstSummeKosten
        End Get
    End Property

    ' wird für Soll-Ist-Vergleichs-Kalkulation benötigt
    Public ReadOnly Property AbweichungSollIstSummeKostenProzent() As Double
        Get
            ' Ratio of actual to planned total cost; 0 without a planned total.
            If SummeEK <> 0 Then
                Return IstSummeKosten / SummeEK
            Else
                Return 0
            End If
        End Get
    End Property

    ' wird für Soll-Ist-Vergleichs-Kalkulation benötigt
    Public ReadOnly Property AbweichungSollIstSummeKostenVK() As Double
        Get
            Return Summe - IstSummeKosten
        End Get
    End Property

    ' wird für Soll-Ist-Vergleichs-Kalkulation benötigt
    Public ReadOnly Property AbweichungSollIstSummeKostenVKProzent() As Double
        Get
            If Summe <> 0 Then
                Return IstSummeKosten / Summe
            Else
                Return 0
            End If
        End Get
    End Property

    ' wird für Soll-Ist-Vergleichs-Kalkulation benötigt
    Public ReadOnly Property AbweichungSollIstZeitaufwand() As Double
        Get
            ' Planned minus actual hours; with no booked hours this is the full planned time.
            Return LohnStundenPlusLohnMinuten - IstStunden
        End Get
    End Property

    ' wird für Soll-Ist-Vergleichs-Kalkulation benötigt
    Public ReadOnly Property AbweichungSollIstZeitaufwandProzent() As Double
        Get
            ' Actual over planned hours, e.g. 45 of 40 gives 1.125.
            If LohnStundenPlusLohnMinuten <> 0 Then
                Return IstStunden / LohnStundenPlusLohnMinuten
            Else
                Return 0
            End If
        End Get
    End Property

    ' wird für Soll-Ist-Vergleichs-Kalkulation benötigt
    Public ReadOnly Property AbweichungSollIstZeitaufwandInklZuschlag() As Double
        Get
            ' Both sides are inflated with the same labour surcharge ratio.
            Return LohnMinutenMitAufschlag - IstStundenMitZuschlag
        End Get
    End Property

    ' wird für Soll-Ist-Vergleichs-Kalkulation benötigt
    Public ReadOnly Property AbweichungSollIstZeitaufwandInklZuschlagProzent() As Double
        Get
            If LohnMinutenMitAufschlag <> 0 Then
                Return IstStundenMitZuschlag / LohnMinutenMitAufschlag
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Down-payments booked in cost monitoring, under the same conditions as the other actuals.
    ''' </summary>
    Public ReadOnly Property IstAbschlagZahlungen() As Double
        Get
            If ParentPos IsNot Nothing AndAlso ParentPos.Projektauftrag IsNot Nothing AndAlso IsGesamtkalkulation Then
                Return ParentPos.Projektauftrag.Kostenueberwachung.SummeAbschlag
            End If
            Return 0
        End Get
    End Property

    ' wird für Soll-Ist-Vergleichs-Kalkulation benötigt
    ' "Soll" -> EK-Kalkulation,    "Ist" -> VK aus Kostenübersicht (die Kostenübersicht enthält nur Stunden brutto, nicht netto)
    Public ReadOnly Property IstStunden() As Double
        Get
            ' AnzahlLohn from cost monitoring; whether it is zero decides between planned and
            ' actual formulas in AufschlagIst, DBIst and the per-hour margins.
            If ParentPos IsNot Nothing AndAlso ParentPos.Projektauftrag IsNot Nothing AndAlso IsGesamtkalkulation Then
                Return ParentPos.Projektauftrag.Kostenueberwachung.AnzahlLohn
            End If
            Return 0
        End Get
    End Property

    ' wird für Soll-Ist-Vergleichs-Kalkulation benötigt
    Public ReadOnly Property IstStundenMitZuschlag() As Double
        Get
            If ParentPos IsNot Nothing AndAlso ParentPos.Projektauftrag IsNot Nothing AndAlso IsGesamtkalkulation Then
                ' Zero actual hours give 0; otherwise the actual hours are inflated as in
                ' LohnMinutenMitAufschlag.
                Return IIf(IstStunden = 0, 0, IstStunden * (1 + LohnZuschlag / (IIf(LohnEK = 0, 1, LohnEK) + LohnAufschlag)))
            End If
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Returns LohnStunden unchanged.
    ''' </summary>
    Public ReadOnly Property LohnStundenPlusStundenlohn() As Double
        Get
            Return LohnStunden
        End Get
    End Property

    ''' <summary>
    ''' The getter recomputes the VAT type and stores it in the base on every read, based on the
    ''' position's order status. A down-payment invoice supplies its own type (the order default if
    ''' none is found), an offer supplies its type, and any other status uses the order's type.
    ''' Without a parent position the stored base value is returned.
    ''' </summary>
    Public Overrides Property MWSTArt() As Integer
        Get
            If ParentPos IsNot Nothing Then
                Select Case ParentPos.AuftragStatus
                    Case evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung
                        Dim ABR = ParentPos.Projektauftrag.GetABRechnung(ParentPos.ParentPositionCollection.SonstKey)
                        If ABR IsNot Nothing Then
                            MyBase.MWSTArt = ABR.MwStArt
                        Else
                            MyBase.MWSTArt = ParentPos.Projektauftrag.MWST
                        End If

                    Case evrovanProjektauftrag.TypAuftragStatus.StatusAngebot
                        Try
                            Dim objA As clsAngebotModel = ParentPos.Projektauftrag.GetAngebot(ParentPos.NACHTRKZ)
                            If objA IsNot Nothing Then
                                MyBase.MWSTArt = objA.Row.MwStArt
                            End If
                            ' A zero type from the offer is replaced by the order's type when the
                            ' order has one; any exception also falls back to the order's type.
                            If MyBase.MWSTArt = 0 AndAlso ParentPos.Projektauftrag.MWST > 0 Then
                                MyBase.MWSTArt = ParentPos.Projektauftrag.MWST
                            End If
                        Catch exMWST As Exception
                            MyBase.MWSTArt = ParentPos.Projektauftrag.MWST
                        End Try

                    Case Else
                        MyBase.MWSTArt = ParentPos.Projektauftrag.MWST
                End Select
            End If
            Return MyBase.MWSTArt()
        End Get
        Set(value As Integer)
            MyBase.MWSTArt = value
        End Set
    End Property

    ''' <summary>
    ''' Returns a fraction, e.g. a stored 19 becomes 0.19. The rate comes from the down-payment
    ''' invoice, from the offer (the order's UST when the offer rate is 0), or otherwise from the
    ''' order's UST; without a parent position the base value is returned.
    ''' </summary>
    Public Overrides Property MWSTSatz() As Double
        Get
            If ParentPos IsNot Nothing Then
                Select Case ParentPos.AuftragStatus
                    Case evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung
                        Return ParentPos.Projektauftrag.GetABRechnung(ParentPos.SonstKey).MWST_Satz / 100
                    Case evrovanProjektauftrag.TypAuftragStatus.StatusAngebot
                        Try
                            Dim objA As clsAngebotModel = ParentPos.Projektauftrag.GetAngebot(ParentPos.NACHTRKZ)
                            If objA IsNot Nothing Then
                                Dim dblMwStSatz As Double = objA.Row.MwStSatz / 100

                                If dblMwStSatz = 0 AndAlso ParentPos.Projektauftrag.UST > 0 Then
                                    Return ParentPos.Projektauftrag.UST / 100
                                Else
                                    Return dblMwStSatz
                                End If
                            End If
                        Catch ex As Exception
                        End Try
                        ' Reached when no offer is found or reading it failed.
                        Return ParentPos.Projektauftrag.UST / 100
                    Case Else
                        Return ParentPos.Projektauftrag.UST / 100
                End Select
            End If
            Return MyBase.MWSTSatz
        End Get
        Set(ByVal Value As Double)
            MyBase.MWSTSatz = Value
        End Set
    End Property

    ''' <summary>
    ''' VAT amount rounded to cents; non-zero only on overall-calculation rows with calculation
    ''' details and an order MWST setting other than 3 and 4. With several rates allowed, group rows
    ''' sum per-rate amounts from ListeKalkDetails_NachMWST, each rounded separately. With a single
    ''' rate, down-payment invoices use their own rate and everything else uses the order's UST.
    ''' </summary>
    Public Overrides ReadOnly Property SummeMWST As Double
        Get
            Dim dblMWSt As Double
            If ParentPos IsNot Nothing AndAlso ParentPos.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Gesamtkalkulation AndAlso ParentPos.KalkDetails IsNot Nothing AndAlso ParentPos.Projektauftrag.MWST <> 3 AndAlso ParentPos.Projektauftrag.MWST <> 4 Then
                Dim PosCol As clsPositionCollection = TryCast(ParentPos.ParentPositionCollection, clsPositionCollection)
                If clsProjektauftrag.GlobaleVorgaben.MehrereMWSTSaetzeMoeglich Then
                    If ParentPos.IsHierarchiestufe OrElse ParentPos.IsPaketAnfang OrElse ParentPos.HatUnterPos Then
                        Dim ListeKalkDetails_NachMWSt As ObservableCollection(Of ProjektRegieauftrag.Basis.clsKalkulationDetails) = ParentPos.ListeKalkDetails_NachMWST
                        Dim dblMWSt_Work As Double = 0
                        Dim intCount As Integer = 0

                        Try
                            If ListeKalkDetails_NachMWSt IsNot Nothing Then
                                For Each clsW As clsKalkulationDetails In ListeKalkDetails_NachMWSt
                                    ' MWSTID 0 takes every rate group, while a set MWSTID takes
                                    ' only its own group. E.g. 100 at 19 % and 200 at 7 % give
                                    ' 19.00 + 14.00 = 33.00.
                                    If MWSTID = 0 OrElse MWSTID = clsW.MWSTID Then
                                        dblMWSt_Work += evrovanProjektauftrag.SetNachkomma(clsW.VKNetto * PosCol.GetMWSTSatz(clsW.MWSTID), 2)
                                    End If
                                Next
                            End If
                            Return dblMWSt_Work
                        Catch ex As Exception
                            intCount += 1
                            If intCount = 100 Then
                                If System.Diagnostics.Debugger.IsAttached Then System.Diagnostics.Debugger.Break()
                                Return 0
                            End If
                        End Try
                    Else
                        If MWSTID > 0 Then
                            dblMWSt = evrovanProjektauftrag.SetNachkomma(VKNetto * PosCol.GetMWSTSatz(MWSTID), 2)
                            Return dblMWSt
                        End If
                    End If
                    ' A single position without its own VAT id uses the position's percentage,
                    ' e.g. 19 % of 250.00 gives 47.50.
                    If MWSTID = 0 Then
                        dblMWSt = evrovanProjektauftrag.SetNachkomma(VKNetto * (ParentPos.MWSTSatzProzent) / 100, 2)
                    Else
                        dblMWSt = evrovanProjektauftrag.SetNachkomma(VKNetto * ParentPos.ParentPositionCollection.GetMWSTSatz(MWSTID), 2)
                    End If
                Else
                    If ParentPos.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung Then
                        Dim ABR As clsABRechnungModel = ParentPos.Projektauftrag.GetABRechnung(ParentPos.ParentPositionCollection.SonstKey)
                        If ABR IsNot Nothing Then
                            dblMWSt = evrovanProjektauftrag.SetNachkomma(VKNetto * ABR.MWST_Satz / 100, 2)
                        Else
                            dblMWSt = evrovanProjektauftrag.SetNachkomma(VKNetto * ParentPos.Projektauftrag.UST / 100, 2)
                        End If
                    Else
                        dblMWSt = evrovanProjektauftrag.SetNachkomma(VKNetto * ParentPos.Projektauftrag.UST / 100, 2)
                    End If
                End If
            Else
                dblMWSt = 0
            End If
            Return dblMWSt
        End Get
    End Property

    ''' <summary>
    ''' True only when the parent position is an overall-calculation row; false without a parent.
    ''' </summary>
    Public Overrides ReadOnly Property IsGesamtkalkulation As Boolean
        Get
            If ParentPos IsNot Nothing Then
                Return ParentPos.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Gesamtkalkulation
            End If
            Return False
        End Get
    End Property

    Public ReadOnly Property IsKeineGesamtkalkulation As Boolean
        Get
            Return Not IsGesamtkalkulation()
        End Get
    End Property

    ''' <summary>
    ''' VAT rate in percent, not as a fraction. Group rows with several rates and no own VAT id
    ''' blend the rates by net amount: 100 at 19 % and 100 at 7 % give (119 + 107)/200 − 1 = 0.13,
    ''' so 13.00. ParentPos must be set, and 0 is returned when no branch applies.
    ''' </summary>
    Public ReadOnly Property MWSTSatzProzent As Double
        Get
            Dim intCount As Integer = 0

            Dim PoSCol As clsPositionCollection = TryCast(ParentPos.ParentPositionCollection, clsPositionCollection)

            If PoSCol IsNot Nothing Then

                If clsProjektauftrag.GlobaleVorgaben.MehrereMWSTSaetzeMoeglich Then
                    If MWSTID = 0 AndAlso (ParentPos.IsHierarchiestufe OrElse ParentPos.IsPaketAnfang OrElse ParentPos.HatUnterPos) Then
                        If ParentPos.KalkDetails IsNot Nothing Then
                            Dim ListeKalkDetails_NachMWSt As ObservableCollection(Of ProjektRegieauftrag.Basis.clsKalkulationDetails)
                            Dim dblVKNetto As Double = 0
                            Dim dblMWSt_Work As Double = 0
                            ListeKalkDetails_NachMWSt = ParentPos.ListeKalkDetails_NachMWST

                            Try
                                If ListeKalkDetails_NachMWSt IsNot Nothing Then
                                    For Each clsW As clsKalkulationDetails In ListeKalkDetails_NachMWSt
                                        ' Groups without a net amount are skipped, so they do not
                                        ' dilute the blended rate.
                                        If clsW.VKNetto <> 0 Then
                                            dblVKNetto += clsW.VKNetto
                                            dblMWSt_Work += evrovanProjektauftrag.SetNachkomma(clsW.VKNetto * (1 + PoSCol.GetMWSTSatz(clsW.MWSTID)), 2)
                                        End If
                                    Next
                                End If
                                If dblVKNetto <> 0 Then
                                    Dim srg = (dblMWSt_Work / dblVKNetto - 1)
                                    Dim res = evrovanProjektauftrag.SetNachkomma(100 * srg, 2)
                                    Return res
                                Else
                                    Return 0
                                End If
                            Catch ex As Exception
                                intCount += 1
                                If intCount = 100 Then
                                    If System.Diagnostics.Debugger.IsAttached Then System.Diagnostics.Debugger.Break()
                                    Return 0
                                End If
                            End Try
                        End If
                    Else
                        ' Positions with their own VAT id return that rate times 100.
                        If MWSTID > 0 Then
                            Return PoSCol.GetMWSTSatz(MWSTID) * 100
                        End If
                    End If
                Else
                    ' With a single rate, the collection's status picks the source: offer,
                    ' down-payment invoice, credit note, or otherwise the order's UST.
                    Select Case ParentPos.ParentPositionCollection.AuftragStatus
                        Case evrovanProjektauftrag.TypAuftragStatus.StatusAngebot
                            Return ParentPos.Projektauftrag.GetAngebot(ParentPos.NACHTRKZ).MwStSatz
                        Case evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung
                            Return ParentPos.Projektauftrag.GetABRechnung(ParentPos.SonstKey).MWST_Satz
                        Case evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift
                            Return ParentPos.Projektauftrag.GetGutschrift(ParentPos.SonstKey).MWST_Satz
                        Case Else
                            Return ParentPos.Projektauftrag.UST
                    End Select
                End If
            End If
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Runs the base initialisation, then zeroes the DEL totals, the temp-worker amounts and the
    ''' euro surcharge and discount.
    ''' </summary>
    Public Overrides Sub Init(ByVal KalkMengenSpalte As Boolean, ByVal KalkAufmassSpalte As Boolean, ByVal KalkLieferscheinSpalte As Boolean)
        Dim i As Integer
        Dim intFehler As Integer
        MyBase.Init(KalkMengenSpalte, KalkAufmassSpalte, KalkLieferscheinSpalte)
        ' An error inside the reset loop jumps to ErrorHandler, which restarts the loop at Weiter;
        ' when the counter reaches 20 it resumes at the statement after the failing one instead.
        ' Error handling is switched off again before the remaining resets.
        On Error GoTo ErrorHandler
Weiter:
        For i = 0 To DELNotizAnteile.Count - 1
            With DELNotizAnteile(i)
                .EKInklZuschlag = 0
                .MengeMalBezugskosten = 0
                .Menge = 0
                .MengeMalPreisbasis = 0
                .MengeMalGewicht = 0
            End With
        Next
        On Error GoTo 0
        LeiharbeiterEK = 0
        Leiharbeiter = 0
        LeiharbeiterAbschlag = 0
        LeiharbeiterAbschlagEK = 0
        LeiharbeiterAufschlag = 0
        LeiharbeiterZuschlag = 0
        LeiharbeiterZuschlagEK = 0
        EURAbschlag = 0
        EURZuschlag = 0
        Exit Sub

ErrorHandler:
        intFehler += 1
        If intFehler = 20 Then
            intFehler = 20
            Resume Next
        End If
        Resume Weiter
    End Sub

    ''' <summary>
    ''' Detached block with VAT id 0 and no parent position; XmlSerializer requires a public
    ''' parameterless constructor like this one.
    ''' </summary>
    Public Sub New()
        MyBase.New(0, Nothing)
    End Sub

    Public Sub New(AMWSTID As Integer, ByVal ParentPos As ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition)
        MyBase.New(AMWSTID, ParentPos)
    End Sub

    ''' <summary>
    ''' Builds the block from the regular, non-fixed columns of a stored result row.
    ''' </summary>
    Public Sub New(KalkErgRow As tblAuftrag_Kalkulations_Ergebnisse.Auftrag_Kalkulations_ErgebnisseRow)
        Me.New(KalkErgRow, False)
    End Sub

    ''' <summary>
    ''' Rebuilds a block from a stored result row, from either the *_FIX columns or the regular
    ''' ones. Each part total is recomputed as purchase + markup + surcharge − discount, e.g. 100 +
    ''' 20 + 5 − 3 = 122. Minute-weighted products are restored by multiplying the stored averages
    ''' by the minutes, and no parent position is set.
    ''' </summary>
    Public Sub New(ByVal KalkErgRow As tblAuftrag_Kalkulations_Ergebnisse.Auftrag_Kalkulations_ErgebnisseRow, ByVal FixWerte As Boolean)
        MyBase.New(0, Nothing)
        If FixWerte Then
            MaterialEK = KalkErgRow.MaterialNetto_FIX
            MaterialAufschlag = KalkErgRow.MatAufschlag_FIX
            MaterialAbschlag = KalkErgRow.MatAbschlag_FIX
            MaterialAbschlagEK = KalkErgRow.MatAbschlagEK_FIX
            MaterialZuschlag = KalkErgRow.MatZuschlag_FIX
            MaterialZuschlagEK = KalkErgRow.MatZuschlagEK_FIX
            Material = MaterialEK + MaterialAufschlag + MaterialZuschlag - MaterialAbschlag
            LohnEK = KalkErgRow.LohnNettoBetrag_FIX
            ' The fixed column set has no labour markup column, so the fixed labour total excludes
            ' markup.
            LohnAufschlag = 0
            LohnAbschlag = KalkErgRow.LohnAbschlagSumme_FIX
            LohnAbschlagEK = KalkErgRow.LohnAbschlagSummeEK_FIX
            LohnZuschlag = KalkErgRow.LohnZuschlagSumme_FIX
            LohnZuschlagEK = KalkErgRow.LohnZuschlagSummeEK_FIX
            Lohn = LohnEK + LohnAufschlag + LohnZuschlag - LohnAbschlag
            LohnNetto = KalkErgRow.LohnNettoBetrag_FIX
            LohnMinuten = KalkErgRow.LohnMinAnzahl_FIX
            LohnStunden = KalkErgRow.LohnStdAnzahl_FIX
            ' LohnGebKosten, LohnNettoBetrag and Auslösung are single columns written on every
            ' save, so both branches read them.
            LohnMinutenMalPreisProLohnminute = LohnMinuten * KalkErgRow.MontageProMinSumme_FIX
            LohnMinutenMalLohnEK = LohnMinuten * CalcLohnSelbstkosten(KalkErgRow.MontageProMinSumme_FIX, KalkErgRow.GemeinkostenProz, KalkErgRow.LohnGebKostenProz, KalkErgRow.Auslösung, 100)
            LohnMinutenMalLohngeb = LohnMinuten * KalkErgRow.LohnGebKosten
            LohnMinutenMalLohnNetto = LohnMinuten * KalkErgRow.LohnNettoBetrag
            Ausloese = KalkErgRow.Auslösung
            FremdEK = KalkErgRow.OhneKalk_FIX
            FremdAufschlag = KalkErgRow.OhneKalkAufschlag_FIX
            FremdAbschlag = KalkErgRow.OhneKalkAbschlag_FIX
            FremdAbschlagEK = KalkErgRow.OhneKalkAbschlagEK_FIX
            FremdZuschlag = KalkErgRow.OhneKalkZuschlag_FIX
            FremdZuschlagEK = KalkErgRow.OhneKalkZuschlagEK_FIX
            Fremd = FremdEK + FremdAufschlag + FremdZuschlag - FremdAbschlag
        Else
            MaterialEK = KalkErgRow.Netto_Material
            MaterialAufschlag = KalkErgRow.Aufschlag_Material
            MaterialAbschlag = KalkErgRow.Abschlag_Material
            MaterialAbschlagEK = KalkErgRow.Abschlag_MaterialEK
            MaterialZuschlag = KalkErgRow.Zuschlag_Material
            MaterialZuschlagEK = KalkErgRow.Zuschlag_MaterialEK
            Material = MaterialEK + MaterialAufschlag + MaterialZuschlag - MaterialAbschlag

            LohnEK = KalkErgRow.Netto_Lohn
            LohnAufschlag = KalkErgRow.Aufschlag_Lohn
            LohnAbschlag = KalkErgRow.Abschlag_Lohn
            LohnAbschlagEK = KalkErgRow.Abschlag_LohnEK
            LohnZuschlag = KalkErgRow.Zuschlag_Lohn
            LohnZuschlagEK = KalkErgRow.Zuschlag_LohnEK
            Lohn = LohnEK + LohnAufschlag + LohnZuschlag - LohnAbschlag


            LohnNetto = KalkErgRow.LohnNettoBetrag
            LohnMinuten = KalkErgRow.AnzahlLohnMinuten
            LohnStunden = KalkErgRow.AnzahlLohnStd
            LohnMinutenMalPreisProLohnminute = LohnMinuten * KalkErgRow.MontageKostenProMin
            LohnMinutenMalLohnEK = LohnMinuten * CalcLohnSelbstkosten(KalkErgRow.MontageKostenProMin, KalkErgRow.GemeinkostenProz, KalkErgRow.LohnGebKostenProz, KalkErgRow.Auslösung, 100)
            LohnMinutenMalLohnNetto = LohnMinuten * KalkErgRow.LohnNettoBetrag
            LohnMinutenMalLohngeb = LohnMinuten * KalkErgRow.LohnGebKosten

            Ausloese = KalkErgRow.Auslösung
            FremdEK = KalkErgRow.Netto_Sonder
            FremdAufschlag = KalkErgRow.Aufschlag_Sonder
            FremdAbschlag = KalkErgRow.Abschlag_Sonder
            FremdAbschlagEK = KalkErgRow.Abschlag_SonderEK
            FremdZuschlag = KalkErgRow.Zuschlag_Sonder
            FremdZuschlagEK = KalkErgRow.Zuschlag_SonderEK
            Fremd = FremdEK + FremdAufschlag + FremdZuschlag - FremdAbschlag
        End If
    End Sub

    ''' <summary>
    ''' Moves the temp-worker share out of labour. Faktor is temp-worker hours over planned hours,
    ''' e.g. 10 of 40 gives 0.25, so Lohn 2000 becomes 1500 and Leiharbeiter 500; markup, surcharge
    ''' and discount are split the same way. Without planned hours Faktor is 1 and all labour moves.
    ''' Calling it twice removes the share twice.
    ''' </summary>
    Public Sub MitLeiharbeiternKalkulieren()
        'Leiharbeiter checken
        'Die Lohn-Anteile von der Leiharbeit abziehen
        'Die Leiharbeit im Kopfdatensatz dazuaddieren
        Dim LeiharbeitStunden As Double = 0
        Dim LeiharbeitKosten As Double = 0
        Dim Faktor As Double = 0

        ' Sums hours, and hours times cost per hour, over every temp-worker row of the order.
        For Each LeiharbeimOhneDatei As tblAuftrag_Leiharbeiter.Auftrag_LeiharbeiterRow In ParentPos.Projektauftrag.Leiharbeiter
            LeiharbeitStunden += LeiharbeimOhneDatei.Stunden
            LeiharbeitKosten += LeiharbeimOhneDatei.Stunden * LeiharbeimOhneDatei.KostenProStd
        Next

        If LohnStundenPlusLohnMinuten > 0 Then
            Faktor = LeiharbeitStunden / LohnStundenPlusLohnMinuten
        Else
            Faktor = 1
        End If

        ' The temp-worker purchase amount is the actual booked cost, not a share of LohnEK.
        LeiharbeiterEK = LeiharbeitKosten
        LeiharbeiterAufschlag = LohnAufschlag * Faktor
        LeiharbeiterZuschlag = LohnZuschlag * Faktor
        LeiharbeiterAbschlag = LohnAbschlag * Faktor
        Leiharbeiter = Lohn * Faktor

        ' Labour keeps the (1 − Faktor) share of every component, including the EK parts that have
        ' no temp-worker counterpart.
        LohnEK *= (1 - Faktor)
        LohnAufschlag *= (1 - Faktor)
        LohnZuschlag *= (1 - Faktor)
        LohnZuschlagEK *= (1 - Faktor)
        LohnAbschlag *= (1 - Faktor)
        LohnAbschlagEK *= (1 - Faktor)
        Lohn *= (1 - Faktor)

        'Rundungsdifferenz vermeiden
        LeiharbeiterAufschlag = Leiharbeiter - LeiharbeiterEK - LeiharbeiterZuschlag - LeiharbeiterAbschlag
        ' Surcharge and discount EK parts are not tracked for temp workers. The markup set just
        ' above is a remainder, so Leiharbeiter = EK + markup + surcharge + discount holds
        ' exactly.
        LeiharbeiterZuschlagEK = 0
        LeiharbeiterAbschlagEK = 0

    End Sub

#Region "INotifyPropertyChanged"
    ''' <summary>
    ''' Private event behind INotifyPropertyChanged, raised only through PropertyChanged(Name).
    ''' </summary>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raises this class's INotifyPropertyChanged event for the given property name.
    ''' </summary>
    Public Overloads Overrides Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub
#End Region

#Region "Klasse für DE-MIN"
    ''' <summary>
    ''' Holds totals per DEL material kind: quantity, quantity times base price, quantity times
    ''' weight, quantity times procurement cost, and purchase amount including surcharge. Keeping
    ''' products instead of averages lets blocks add, subtract and scale them directly, while
    ''' Basispreis, Gewicht and Bezugskosten stay quantity-weighted averages.
    ''' </summary>
    Public Class clsDELNotizAnteil
        Implements System.ComponentModel.INotifyPropertyChanged
        'Anteilige Materialkosten aus der DEL-Notierung

        Private intMaterialArt As clsAuftrag_DEL_Notierung.TypDELNotizMaterialien
        ''' <summary>
        ''' Copies the kind and all totals from Quelle onto this entry.
        ''' </summary>
        Public Sub WerteÜbernehmen(Quelle As clsDELNotizAnteil)
            Me.MaterialArt = Quelle.MaterialArt
            Me.EKInklZuschlag = Quelle.EKInklZuschlag
            Me.Menge = Quelle.Menge
            Me.MengeMalGewicht = Quelle.MengeMalGewicht
            Me.MengeMalPreisbasis = Quelle.MengeMalPreisbasis
            Me.MengeMalBezugskosten = Quelle.MengeMalBezugskosten
        End Sub

        ''' <summary>
        ''' The constructor stores ABezugskosten as MengeMalBezugskosten and ignores price and
        ''' weight, so the assignments that follow are what make the copy exact.
        ''' </summary>
        Friend Function Clone() As clsDELNotizAnteil
            Dim Ziel As New clsDELNotizAnteil(Me.MaterialArt, Me.Basispreis, Me.Gewicht, Me.Bezugskosten, Me.EKInklZuschlag)
            Ziel.MengeMalBezugskosten = Me.MengeMalBezugskosten
            Ziel.MengeMalGewicht = Me.MengeMalGewicht
            Ziel.MengeMalPreisbasis = Me.MengeMalPreisbasis
            Ziel.Menge = Me.Menge
            Return Ziel
        End Function

        Public Property MaterialArt() As clsAuftrag_DEL_Notierung.TypDELNotizMaterialien
            Get
                Return intMaterialArt
            End Get
            Set(value As clsAuftrag_DEL_Notierung.TypDELNotizMaterialien)
                intMaterialArt = value
                PropertyChanged("MaterialArt")
                PropertyChanged("MaterialArtInteger")
            End Set
        End Property

        ''' <summary>
        ''' Integer view of the material kind; setting it goes through MaterialArt.
        ''' </summary>
        Public Property MaterialArtInteger As Integer
            Get
                Return CInt(MaterialArt)
            End Get
            Set(value As Integer)
                Me.MaterialArt = CType(value, clsAuftrag_DEL_Notierung.TypDELNotizMaterialien)
                PropertyChanged("MaterialArtInteger")
            End Set
        End Property

        Private dblMengeMalPreisbasis As Double 'wird bei dieser Konstruktion gefüllt
        Public Property MengeMalPreisbasis() As Double
            Get
                Return dblMengeMalPreisbasis
            End Get
            Set(value As Double)
                dblMengeMalPreisbasis = value
                PropertyChanged("MengeMalPreisbasis")
            End Set
        End Property

        Private dblMengeMalGewicht As Double 'wird bei dieser Konstruktion gefüllt
        Public Property MengeMalGewicht() As Double
            Get
                Return dblMengeMalGewicht
            End Get
            Set(value As Double)
                dblMengeMalGewicht = value
                PropertyChanged("MengeMalGewicht")
            End Set
        End Property

        Private dblMenge As Double 'wird bei dieser Konstruktion gefüllt
        Public Property Menge() As Double
            Get
                Return dblMenge
            End Get
            Set(value As Double)
                dblMenge = value
                PropertyChanged("Menge")
            End Set
        End Property

        ''' <summary>
        ''' Average base price, e.g. MengeMalPreisbasis 20 over Menge 4 gives 5; 0 when the quantity
        ''' is 0.
        ''' </summary>
        Public ReadOnly Property Basispreis() As Double
            Get
                If Menge <> 0 Then
                    Return MengeMalPreisbasis / Menge
                Else
                    Return 0
                End If
            End Get
        End Property

        ''' <summary>
        ''' Average weight per unit; 0 without a quantity.
        ''' </summary>
        Public ReadOnly Property Gewicht() As Double
            Get
                If Menge <> 0 Then
                    Return MengeMalGewicht / Menge
                Else
                    Return 0
                End If
            End Get
        End Property

        ''' <summary>
        ''' Average weight scaled by 100, e.g. 0.05 becomes 5.
        ''' </summary>
        Public ReadOnly Property GewichtPro100() As Double
            Get
                Return Gewicht * 100
            End Get
        End Property

        ''' <summary>
        ''' Stores the kind, a zero quantity, ABezugskosten as the MengeMalBezugskosten total and
        ''' the purchase amount; ABasispreis and AGewicht are not stored, and the other products
        ''' start at 0.
        ''' </summary>
        Public Sub New(AArt As clsAuftrag_DEL_Notierung.TypDELNotizMaterialien, ABasispreis As Double, AGewicht As Double, ABezugskosten As Double, AEKInklZuschlag As Double)
            Me.MaterialArt = AArt
            Menge = 0
            MengeMalBezugskosten = ABezugskosten
            EKInklZuschlag = AEKInklZuschlag
        End Sub


        Private dblMengeMalBezugskosten As Double = 0 'wird bei dieser Konstruktion gefüllt
        Public Property MengeMalBezugskosten() As Double
            Get
                Return Me.dblMengeMalBezugskosten
            End Get
            Set(value As Double)
                dblMengeMalBezugskosten = value
                PropertyChanged("MengeMalBezugskosten")
            End Set
        End Property


        ''' <summary>
        ''' Average procurement cost per unit; 0 without a quantity.
        ''' </summary>
        Public ReadOnly Property Bezugskosten() As Double
            Get
                If Menge <> 0 Then
                    Return MengeMalBezugskosten / Menge
                Else
                    Return 0
                End If
            End Get
        End Property

        Private dblEKInklZuschlag As Double 'wird bei dieser Konstruktion gefüllt
        Public Property EKInklZuschlag() As Double
            Get
                Return dblEKInklZuschlag
            End Get
            Set(value As Double)
                dblEKInklZuschlag = value
                PropertyChanged("EKInklZuschlag")
            End Set
        End Property

#Region "INotifyPropertyChanged"
        ''' <summary>
        ''' Private event behind INotifyPropertyChanged, raised only by the PropertyChanged helper
        ''' below.
        ''' </summary>
        Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        Private Sub PropertyChanged(Name As String)
            RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
        End Sub
#End Region

    End Class
#End Region

#Region "Klasse für Soll-Ist-Diagramm"
    ''' <summary>
    ''' One point of the Soll-Ist charts: a cost kind label and its amount.
    ''' </summary>
    Public Class clsSollIstDiagrammPunkt
        Public Property Kostenart() As String   'Material, Lohn, Sonder, Zeitaufwand in Stunden
        Public Property Wert() As Double        'Betrag in Euro bzw. Zeit in Stunden

        Public Sub New(ByVal AKostenart As String, ByVal AWert As Double)
            Kostenart = AKostenart
            Wert = AWert
        End Sub
    End Class
#End Region

End Class
