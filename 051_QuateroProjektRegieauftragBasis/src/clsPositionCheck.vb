' Tracks the flags of an order's position rows as a caller feeds them in document order through
' SetKennung: Alternativ, Eventual, Fix, Ignorieren, Pauschal, OhneBerechnung and Langtext. Each
' row's flags come from evrovanProjektauftrag helpers applied to its Kennung and are stored per
' hierarchy level. Below the top level they are ORed with the level above, then copied down to
' every lower level. Slot 8 holds the enclosing package from its start row until the first
' ordinary row after a package end. The query functions combine the current level, the package
' slot and level 1, and they describe only the most recent SetKennung call.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Public Class clsPositionCheck

    ''' <summary>
    ''' Arrays declared with upper bound 8 have slots 0 to 8. Slot 8 holds the enclosing package's
    ''' state rather than a hierarchy level.
    ''' </summary>
    Private Const cIdxPaket As Short = 8
    ''' <summary>
    ''' Rows below this level OR their flags with slot level+1. A row at this level or above uses
    ''' only its own flags.
    ''' </summary>
    Private Const cHöchsteStufe As Short = 6

    ''' <summary>
    ''' Own alternative and eventual flags of the package-start row, kept until the first ordinary
    ''' row after a package end.
    ''' </summary>
    Private blnPaketAnfangAlternativ As Boolean
    Private blnPaketAnfangEventual As Boolean

    Private blnAktAlternativ As Boolean
    Private blnAktEventual As Boolean
    Private blnAktOhneBerechnung As Boolean

    ''' <summary>
    ''' Accumulated flags per level: a row's own flag ORed with the accumulated flag of the level
    ''' above, at index + 1.
    ''' </summary>
    Private blnAlternativ(cIdxPaket) As Boolean
    Private blnEventual(cIdxPaket) As Boolean
    Private blnIgnorieren(cIdxPaket) As Boolean
    Private blnFix(cIdxPaket) As Boolean
    Private blnPauschal(cIdxPaket) As Boolean
    Private blnOhneBerechnung(cIdxPaket) As Boolean

    ''' <summary>
    ''' Own flags of the last row seen at each level, without inheritance. The exception is
    ''' blnStufePrintLangtext, which SetKennung overwrites with the inherited value.
    ''' </summary>
    Private blnStufeAlternativ(cIdxPaket) As Boolean
    Private blnStufeEventual(cIdxPaket) As Boolean
    Private blnStufeIgnorieren(cIdxPaket) As Boolean
    Private blnStufeFix(cIdxPaket) As Boolean
    Private blnStufePauschal(cIdxPaket) As Boolean
    Private blnStufeOhneBerechnung(cIdxPaket) As Boolean
    Private blnStufePrintLangtext(cIdxPaket) As Boolean

    ''' <summary>
    ''' Slot 8 keeps the package-start Kennung for the bit tests in PaketEinzelpreiseDrucken and
    ''' PaketOhneEinzelartikel. It is 0 before any package and after a package is cleared.
    ''' </summary>
    Private intKennung(cIdxPaket) As Integer

    ''' <summary>
    ''' Running number and counter of the last row per level. Slot 8 holds those of the
    ''' package-start row.
    ''' </summary>
    Private strParentLfdNummer(cIdxPaket) As String
    Private intParentLfdZähler(cIdxPaket) As Integer

    Private objColHStufen As New Collection ' Collections zum verketten der Hierarchiestufenübergreifenden Positionen

    Private intAktZeilentyp As Integer
    Private intAktKennung As Integer
    Private intAktLevel As Integer

    ''' <summary>
    ''' Set by a package-end row so that the next non-package row clears slot 8. The end row itself
    ''' still counts as inside the package.
    ''' </summary>
    Private blnLetzteWarPaketende As Boolean
    Private blnInPaket As Boolean

    Private dblPaketMenge As Double
    Public Property PaketMenge() As Double
        Get
            Return dblPaketMenge
        End Get
        Set(ByVal value As Double)
            dblPaketMenge = value
        End Set
    End Property

    Public Function ZeilenTyp_Textbaustein() As Boolean
        Return intAktZeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Textbaustein
    End Function

    Public Function ZeilenTyp_Stundenlohn() As Boolean
        Return intAktZeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_StundenLohn
    End Function

    Public Function ZeilenTyp_Zwischensumme() As Boolean
        Return intAktZeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_ZwischenSumme
    End Function

    Public Function ZeilenTyp_Zuschlag() As Boolean
        Return intAktZeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Zuschlag
    End Function

    Public Function ZeilenTyp_EUR_Zuschlag() As Boolean
        Return intAktZeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_EUR_Zuschlag
    End Function

    Public Function ZeilenTyp_Leerzeile() As Boolean
        Return intAktZeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Leerzeilen
    End Function

    Public Function ZeilenTyp_Seitenumbruch() As Boolean
        Return intAktZeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Seitenvorschub
    End Function

    Public Function ZeilenTyp_Sonderleistung() As Boolean
        Return intAktZeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Fremdleistung
    End Function

    Public Function ZeilenTyp_Position() As Boolean
        Return intAktZeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Pos
    End Function

    ''' <summary>
    ''' True for row types that HierarchieHöher ranks above Z_Pos.
    ''' </summary>
    Public Function ZeilenTyp_Hierarchiestufe() As Boolean
        Return evrovanProjektauftrag.HierarchieHöher(intAktZeilentyp, evrovanProjektauftrag.AuftragPositionsarten.Z_Pos)
    End Function

    Public Function GetZeilenTyp() As Short
        Return intAktZeilentyp
    End Function

    ''' <summary>
    ''' Inside a package, every row except the start row gets the package-start number from slot 8.
    ''' Otherwise it gets the number stored at the level above. Example: a row at level 2 returns
    ''' strParentLfdNummer(3), set by the latest row at level 3, or "" if none came yet.
    ''' </summary>
    Public Function ParentLfdNummer() As String
        Dim strParentLfdNr As String

        If InPaket() And Not PaketAnfang() Then
            strParentLfdNr = strParentLfdNummer(8)
        Else
            strParentLfdNr = strParentLfdNummer(intAktLevel + 1)
        End If

        ParentLfdNummer = strParentLfdNr
    End Function

    ''' <summary>
    ''' The overloads chain from four to three to two arguments, so level and flags are updated
    ''' before the counter is stored at the new intAktLevel.
    ''' </summary>
    Public Sub SetKennung(ZeilenTyp As Integer, Kennung As Integer, LfdNummer As String, LfdZähler As Integer)

        Call SetKennung(ZeilenTyp, Kennung, LfdNummer)

        If PaketAnfang() Then
            intParentLfdZähler(8) = LfdZähler
        End If

        intParentLfdZähler(intAktLevel) = LfdZähler

    End Sub

    ''' <summary>
    ''' Runs the two-argument update first, so PaketAnfang, intAktLevel, AktAlternativ and
    ''' AktEventual already describe this row.
    ''' </summary>
    Public Sub SetKennung(ZeilenTyp As Integer, Kennung As Integer, LfdNummer As String)
        Call SetKennung(ZeilenTyp, Kennung)

        If PaketAnfang() Then
            strParentLfdNummer(8) = LfdNummer
        Else
            If evrovanProjektauftrag.HierarchieHöher(ZeilenTyp, evrovanProjektauftrag.AuftragPositionsarten.Z_Pos) Then
                ' Records this row's level, its own A/V flags and its number in objColHStufen.
                objColHStufen.Add(New clsPositionCheckHInfo(intAktLevel, AktAlternativ(), AktEventual(), LfdNummer))
            End If
        End If


        ' Stored after the package branch, so a package-start row's number ends up both in slot 8
        ' and at its own level.
        strParentLfdNummer(intAktLevel) = LfdNummer

    End Sub

    ''' <summary>
    ''' Must be called once per row in document order; every query afterwards reports on this row.
    ''' </summary>
    Public Sub SetKennung(ZeilenTyp As Integer, Kennung As Integer)
        Dim i As Integer

        intAktZeilentyp = ZeilenTyp
        intAktKennung = Kennung
        ' Every array is indexed by this level, so a level outside 0 to 8 raises
        ' IndexOutOfRangeException.
        intAktLevel = evrovanProjektauftrag.GetLevel(ZeilenTyp)

        blnAktAlternativ = evrovanProjektauftrag.AB_Pos_A(Kennung)
        blnAktEventual = evrovanProjektauftrag.AB_Pos_V(Kennung)
        blnAktOhneBerechnung = evrovanProjektauftrag.AB_OhneBerechnung(Kennung)

        ' Records this row's own flags at its level, with no inheritance.
        blnStufeAlternativ(intAktLevel) = evrovanProjektauftrag.AB_Pos_A(Kennung)
        blnStufeEventual(intAktLevel) = evrovanProjektauftrag.AB_Pos_V(Kennung)
        blnStufeFix(intAktLevel) = evrovanProjektauftrag.AB_Pos_F(Kennung)
        blnStufeIgnorieren(intAktLevel) = evrovanProjektauftrag.AB_Pos_I(Kennung)
        blnStufePauschal(intAktLevel) = evrovanProjektauftrag.AB_IsPauschalArtikel(Kennung)
        blnStufeOhneBerechnung(intAktLevel) = evrovanProjektauftrag.AB_OhneBerechnung(Kennung)
        blnStufePrintLangtext(intAktLevel) = evrovanProjektauftrag.AB_Pos_LangtextDrucken(Kennung)
        intKennung(intAktLevel) = Kennung

        ' Below the top level, each flag inherits from the parent slot. Example: at level 4 with
        ' parent alternative and this row not, blnAlternativ(4) = False Or True = True.
        If intAktLevel < cHöchsteStufe Then
            blnAlternativ(intAktLevel) = evrovanProjektauftrag.AB_Pos_A(Kennung) Or blnAlternativ(intAktLevel + 1)
            blnEventual(intAktLevel) = evrovanProjektauftrag.AB_Pos_V(Kennung) Or blnEventual(intAktLevel + 1)
            blnFix(intAktLevel) = evrovanProjektauftrag.AB_Pos_F(Kennung) Or blnFix(intAktLevel + 1)
            blnIgnorieren(intAktLevel) = evrovanProjektauftrag.AB_Pos_I(Kennung) Or blnIgnorieren(intAktLevel + 1)
            blnPauschal(intAktLevel) = evrovanProjektauftrag.AB_IsPauschalArtikel(Kennung) Or blnPauschal(intAktLevel + 1)
            blnOhneBerechnung(intAktLevel) = evrovanProjektauftrag.AB_OhneBerechnung(Kennung) Or blnOhneBerechnung(intAktLevel + 1)
            ' Unlike the other blnStufe arrays, the long-text flag is overwritten here with the
            ' inherited value, so it also carries the parent's setting.
            blnStufePrintLangtext(intAktLevel) = evrovanProjektauftrag.AB_Pos_LangtextDrucken(Kennung) Or blnStufePrintLangtext(intAktLevel + 1)
        Else
            blnAlternativ(intAktLevel) = evrovanProjektauftrag.AB_Pos_A(Kennung)
            blnEventual(intAktLevel) = evrovanProjektauftrag.AB_Pos_V(Kennung)
            blnFix(intAktLevel) = evrovanProjektauftrag.AB_Pos_F(Kennung)
            blnIgnorieren(intAktLevel) = evrovanProjektauftrag.AB_Pos_I(Kennung)
            blnPauschal(intAktLevel) = evrovanProjektauftrag.AB_IsPauschalArtikel(Kennung)
            blnOhneBerechnung(intAktLevel) = evrovanProjektauftrag.AB_OhneBerechnung(Kennung)
        End If

        ' Copies the current state into every lower level, so values left from an earlier branch
        ' cannot reach queries that read slot 1 or lower. At level 0 the loop runs zero times.
        For i = intAktLevel - 1 To 0 Step -1
            blnAlternativ(i) = blnAlternativ(intAktLevel)
            blnEventual(i) = blnEventual(intAktLevel)
            blnFix(i) = blnFix(intAktLevel)
            blnIgnorieren(i) = blnIgnorieren(intAktLevel)
            blnPauschal(i) = blnPauschal(intAktLevel)
            blnOhneBerechnung(i) = blnOhneBerechnung(intAktLevel)
            blnStufeAlternativ(i) = blnStufeAlternativ(intAktLevel)
            blnStufeEventual(i) = blnStufeEventual(intAktLevel)
            blnStufeFix(i) = blnStufeFix(intAktLevel)
            blnStufeIgnorieren(i) = blnStufeIgnorieren(intAktLevel)
            blnStufePauschal(i) = blnStufePauschal(intAktLevel)
            blnStufeOhneBerechnung(i) = blnStufeOhneBerechnung(intAktLevel)
            blnStufePrintLangtext(i) = blnStufePrintLangtext(intAktLevel)
        Next

        ' A package start copies the row's accumulated flags into slot 8. From then on they take
        ' part in every ORed query until the package closes.
        If evrovanProjektauftrag.AB_IsPaketAnfang(Kennung) Then
            blnPaketAnfangAlternativ = evrovanProjektauftrag.AB_Pos_A(Kennung)
            blnPaketAnfangEventual = evrovanProjektauftrag.AB_Pos_V(Kennung)
            blnAlternativ(cIdxPaket) = blnAlternativ(intAktLevel)
            blnEventual(cIdxPaket) = blnEventual(intAktLevel)
            blnFix(cIdxPaket) = blnFix(intAktLevel)
            blnIgnorieren(cIdxPaket) = blnIgnorieren(intAktLevel)
            blnPauschal(cIdxPaket) = blnPauschal(intAktLevel)
            blnOhneBerechnung(cIdxPaket) = blnOhneBerechnung(intAktLevel)
            blnStufePrintLangtext(cIdxPaket) = blnStufePrintLangtext(intAktLevel)
            intKennung(cIdxPaket) = Kennung
            blnInPaket = True
            blnLetzteWarPaketende = False
        Else
            ' The end row leaves the package open. Only the next row that is neither a start nor
            ' an end clears slot 8.
            If evrovanProjektauftrag.AB_IsPaketEnde(Kennung) Then
                blnLetzteWarPaketende = True
            Else
                If blnLetzteWarPaketende Then
                    blnPaketAnfangAlternativ = False
                    blnPaketAnfangEventual = False
                    blnAlternativ(cIdxPaket) = False
                    blnEventual(cIdxPaket) = False
                    blnFix(cIdxPaket) = False
                    blnPauschal(cIdxPaket) = False
                    blnIgnorieren(cIdxPaket) = False
                    blnOhneBerechnung(cIdxPaket) = False
                    blnStufePrintLangtext(cIdxPaket) = False
                    blnLetzteWarPaketende = False
                    blnInPaket = False
                    intKennung(cIdxPaket) = 0
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Counts the levels from GetLevel(intHierarchie) up to index 7 whose own row was alternative.
    ''' Example: starting at level 3 with own A at levels 3 and 5 gives 2. Levels below the current
    ''' row hold copies of its own flags.
    ''' </summary>
    Public Function Anzahl_A_AbHierarchie(intHierarchie As Integer) As Integer
        Dim i As Integer
        Dim lvl As Integer
        Dim lngAnz As Integer

        lngAnz = 0
        lvl = evrovanProjektauftrag.GetLevel(intHierarchie)

        For i = lvl To cHöchsteStufe + 1
            If blnStufeAlternativ(i) Then lngAnz = lngAnz + 1
        Next

        Anzahl_A_AbHierarchie = lngAnz

    End Function

    ''' <summary>
    ''' Same count as Anzahl_A_AbHierarchie, over the own eventual flags.
    ''' </summary>
    Public Function Anzahl_V_AbHierarchie(intHierarchie As Integer) As Integer
        Dim i As Integer
        Dim lvl As Integer
        Dim lngAnz As Integer

        lngAnz = 0
        lvl = evrovanProjektauftrag.GetLevel(intHierarchie)

        For i = lvl To cHöchsteStufe + 1
            If blnStufeEventual(i) Then lngAnz = lngAnz + 1
        Next

        Anzahl_V_AbHierarchie = lngAnz

    End Function

    Public Function InPaket() As Boolean
        InPaket = blnInPaket
    End Function

    Public Function PaketAnfangAlternativ() As Boolean
        PaketAnfangAlternativ = blnPaketAnfangAlternativ
    End Function

    Public Function PaketAnfangEventual() As Boolean
        PaketAnfangEventual = blnPaketAnfangEventual
    End Function

    Public Function PaketAlternativ() As Boolean
        PaketAlternativ = blnAlternativ(cIdxPaket)
    End Function

    Public Function PaketEventual() As Boolean
        PaketEventual = blnEventual(cIdxPaket)
    End Function

    ''' <summary>
    ''' Evaluated on the current Kennung, unlike InPaket, which reports the tracked package state.
    ''' </summary>
    Public Function PaketEnde() As Boolean
        PaketEnde = evrovanProjektauftrag.AB_IsPaketEnde(intAktKennung)
    End Function

    Public Function PaketAnfang() As Boolean
        PaketAnfang = evrovanProjektauftrag.AB_IsPaketAnfang(intAktKennung)
    End Function

    ''' <summary>
    ''' True only when both the PaketAnfang and the PaketMitDetails bits are set in the stored
    ''' package-start Kennung. When slot 8 is 0 the result is False.
    ''' </summary>
    Public Function PaketEinzelpreiseDrucken() As Boolean
        Return (intKennung(cIdxPaket) And evrovanProjektauftrag.TypEvrovanPositionKennung.PaketAnfang) <> 0 And (intKennung(cIdxPaket) And evrovanProjektauftrag.TypEvrovanPositionKennung.PaketMitDetails) <> 0
    End Function

    Public Function PaketOhneEinzelartikel() As Boolean
        Return (intKennung(cIdxPaket) And evrovanProjektauftrag.TypEvrovanPositionKennung.PaketAnfang) <> 0 And (intKennung(cIdxPaket) And evrovanProjektauftrag.TypEvrovanPositionKennung.PaketOhneEinzelartikel) <> 0
    End Function

    Public Function AktAlternativ() As Boolean
        AktAlternativ = blnAktAlternativ
    End Function

    Public Function AktEventual() As Boolean
        AktEventual = blnAktEventual
    End Function

    Public Function AktOhneBerechnung() As Boolean
        AktOhneBerechnung = blnAktOhneBerechnung
    End Function

    ''' <summary>
    ''' Handles a row that is not alternative itself but inherits both A and V. It scans own flags
    ''' from level 1 upward, and the first level carrying A or V decides. Example: current level 2
    ''' with neither flag, level 3 own V and level 4 own A gives False. In all other cases it
    ''' returns the OR of the current level, the package slot and level 1.
    ''' </summary>
    Public Function Alternativ() As Boolean
        Dim i As Integer

        If Not AktAlternativ() _
      AndAlso (blnAlternativ(intAktLevel) Or blnAlternativ(cIdxPaket) Or blnAlternativ(1)) _
      AndAlso (blnEventual(intAktLevel) Or blnEventual(cIdxPaket) Or blnEventual(1)) Then
            ' Kann ungewollt alternativ geworden, weil irgendwo oben alternativ ist.
            ' Dann muss man aber checken, ob dort auch eventual besteht
            For i = 1 To cHöchsteStufe
                If KennungHierarchiestufeAlternativ(i) Then
                    Return True
                Else
                    If KennungHierarchiestufeEventual(i) Then
                        ' wenn in der Hierarchie ein A auftaucht und vorher ein V, dann muss auf Eventual geschaltet werden
                        Return False
                    End If
                End If
            Next
            Return False

        Else
            Return blnAlternativ(intAktLevel) Or blnAlternativ(cIdxPaket) Or blnAlternativ(1)
        End If
    End Function

    ''' <summary>
    ''' Mirror of Alternativ: in the mixed case, the first level with own A gives False and the
    ''' first with own V gives True. The same example gives True.
    ''' </summary>
    Public Function Eventual() As Boolean
        Dim i As Integer

        If Not AktEventual() _
      AndAlso (blnAlternativ(intAktLevel) Or blnAlternativ(cIdxPaket) Or blnAlternativ(1)) _
      AndAlso (blnEventual(intAktLevel) Or blnEventual(cIdxPaket) Or blnEventual(1)) Then
            ' Kann ungewollt Eventual geworden, weil irgendwo oben Eventual ist.
            ' Dann muss man aber checken, ob dort auch alternativ besteht
            For i = 1 To cHöchsteStufe
                If KennungHierarchiestufeAlternativ(i) Then
                    Return False
                Else
                    If KennungHierarchiestufeEventual(i) Then
                        ' wenn in der Hierarchie ein A auftaucht und vorher ein V, dann muss auf Eventual geschaltet werden
                        Return True
                    End If
                End If
            Next
            Return False
        Else
            Return blnEventual(intAktLevel) Or blnEventual(cIdxPaket) Or blnEventual(1)
        End If
    End Function

    ''' <summary>
    ''' The flag counts when it is set at the current level, in the package slot or at level 1;
    ''' Ignorieren, Pauschal, OhneBerechnung and LangtextDrucken combine the same way.
    ''' </summary>
    Public Function FixPreis() As Boolean
        FixPreis = blnFix(intAktLevel) Or blnFix(cIdxPaket) Or blnFix(1)
    End Function

    Public Function Ignorieren() As Boolean
        Ignorieren = blnIgnorieren(intAktLevel) Or blnIgnorieren(cIdxPaket) Or blnIgnorieren(1)
    End Function

    Public Function Pauschal() As Boolean
        Pauschal = blnPauschal(intAktLevel) Or blnPauschal(cIdxPaket) Or blnPauschal(1)
    End Function

    Public Function PaketOhneBerechnung() As Boolean
        PaketOhneBerechnung = blnOhneBerechnung(cIdxPaket)
    End Function

    Public Function OhneBerechnung() As Boolean
        OhneBerechnung = blnOhneBerechnung(intAktLevel) Or blnOhneBerechnung(cIdxPaket) Or blnOhneBerechnung(1)
    End Function

    Public Function LangtextDrucken() As Boolean
        LangtextDrucken = blnStufePrintLangtext(intAktLevel) Or blnStufePrintLangtext(cIdxPaket) Or blnStufePrintLangtext(1)
    End Function

    Public Function KennungHierarchiestufeAlternativ(HStufe As Integer) As Boolean
        KennungHierarchiestufeAlternativ = blnStufeAlternativ(HStufe)
    End Function

    Public Function KennungHierarchiestufeEventual(HStufe As Integer) As Boolean
        KennungHierarchiestufeEventual = blnStufeEventual(HStufe)
    End Function

    Public Function KennungHierarchiestufeOhneBerechnung(HStufe As Integer) As Boolean
        KennungHierarchiestufeOhneBerechnung = blnStufeOhneBerechnung(HStufe)
    End Function

    ''' <summary>
    ''' True when any level from 1 to 6 has an accumulated alternative flag. Slots 0, 7 and 8 are
    ''' not checked.
    ''' </summary>
    Public Function HierarchiestufeAlternativ() As Boolean
        Dim i As Short

        For i = 1 To cHöchsteStufe
            If blnAlternativ(i) Then
                HierarchiestufeAlternativ = True
                Exit Function
            End If
        Next
        HierarchiestufeAlternativ = False
    End Function

    ''' <summary>
    ''' Takes an array index directly, not a row type as Anzahl_A_AbHierarchie does. Indices outside
    ''' 0 to 8 raise IndexOutOfRangeException.
    ''' </summary>
    Public Function HierarchiestufeAlternativ(Hierarchiestufe As Integer) As Boolean
        HierarchiestufeAlternativ = blnAlternativ(Hierarchiestufe)
    End Function

    Public Function HierarchiestufeEventual() As Boolean
        Dim i As Short

        For i = 1 To cHöchsteStufe
            If blnEventual(i) Then
                HierarchiestufeEventual = True
                Exit Function
            End If
        Next
        HierarchiestufeEventual = False
    End Function

    Public Function HierarchiestufeEventual(Hierarchiestufe As Integer) As Boolean
        HierarchiestufeEventual = blnEventual(Hierarchiestufe)
    End Function

    Public Function HierarchiestufeFixPreis(Hierarchiestufe As Integer) As Boolean
        HierarchiestufeFixPreis = blnFix(Hierarchiestufe)
    End Function

    Public Function HierarchiestufeIgnorieren(Hierarchiestufe As Integer) As Boolean
        HierarchiestufeIgnorieren = blnIgnorieren(Hierarchiestufe)
    End Function

    Public Function HierarchiestufePauschal(Hierarchiestufe As Integer) As Boolean
        HierarchiestufePauschal = blnPauschal(Hierarchiestufe)
    End Function

    Public Function HierarchiestufeOhneBerechnung(Hierarchiestufe As Integer) As Boolean
        HierarchiestufeOhneBerechnung = blnOhneBerechnung(Hierarchiestufe)
    End Function

    ''' <summary>
    ''' Sets every running number to "", so ParentLfdNummer returns an empty string rather than
    ''' Nothing before any row has filled the parent level.
    ''' </summary>
    Public Sub New()
        Dim i As Integer

        For i = 0 To UBound(strParentLfdNummer)
            strParentLfdNummer(i) = ""
        Next

    End Sub

End Class
