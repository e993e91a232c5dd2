' Tracks the effective pricing and printing flags of order rows fed one after another through
' SetKennung. Each hierarchy level keeps the row's own flags plus cumulative flags inherited from
' the level above, and slot 8 of every array holds the state of the open package, opened by a
' package start row and closed on the first ordinary row after its end row. The query methods
' answer for the row last set by combining its level, the package slot and level 1.
' ParentLfdNummer gives the number of the enclosing stage or package start.
Imports Quatero.Basis

Public Class clsPositionCheck

    ''' <summary>
    ''' Every per-level array runs from index 0 to 8; index 8 holds the open package, kept apart
    ''' from the hierarchy levels.
    ''' </summary>
    Const cIdxPaket As Short = 8
    ''' <summary>
    ''' Highest level that still inherits: SetKennung ORs level n with level n + 1 only while n is
    ''' below this value.
    ''' </summary>
    Const cHöchsteStufe As Short = 6

    Dim blnPaketAnfangAlternativ As Boolean
    Dim blnPaketAnfangEventual As Boolean

    Dim blnAktAlternativ As Boolean
    Dim blnAktEventual As Boolean
    Dim blnAktOhneBerechnung As Boolean

    ''' <summary>
    ''' Cumulative flags: entry n is the row's own flag ORed with entry n + 1, so a flag set on an
    ''' enclosing stage reaches every row beneath it.
    ''' </summary>
    Dim blnAlternativ(cIdxPaket) As Boolean
    Dim blnEventual(cIdxPaket) As Boolean
    Dim blnIgnorieren(cIdxPaket) As Boolean
    Dim blnFix(cIdxPaket) As Boolean
    Dim blnPauschal(cIdxPaket) As Boolean
    Dim blnOhneBerechnung(cIdxPaket) As Boolean

    ''' <summary>
    ''' Own flags of the row last set at each level, without inheritance; Alternativ and Eventual
    ''' use them to see which stage set a flag first. blnStufePrintLangtext differs, as SetKennung
    ''' ORs it with the level above like the cumulative arrays.
    ''' </summary>
    Dim blnStufeAlternativ(cIdxPaket) As Boolean
    Dim blnStufeEventual(cIdxPaket) As Boolean
    Dim blnStufeIgnorieren(cIdxPaket) As Boolean
    Dim blnStufeFix(cIdxPaket) As Boolean
    Dim blnStufePauschal(cIdxPaket) As Boolean
    Dim blnStufeOhneBerechnung(cIdxPaket) As Boolean
    Dim blnStufePrintLangtext(cIdxPaket) As Boolean

    Dim intKennung(cIdxPaket) As Integer
    ''' <summary>
    ''' LfdNummer and counter of the row last set at each level; index 8 holds those of the package
    ''' start row.
    ''' </summary>
    Dim strParentLfdNummer(cIdxPaket) As String
    Dim intParentLfdZähler(cIdxPaket) As Integer
    ''' <summary>
    ''' Receives a clsPositionCheckHInfo for each hierarchy stage row passed to the three-argument
    ''' SetKennung when that row is not a package start.
    ''' </summary>
    Dim objColHStufen As New Collection

    Dim intAktZeilentyp As Integer
    Dim intAktKennung As Integer
    Dim intAktLevel As Integer

    ''' <summary>
    ''' Set by a package end row so the package flags still apply to that row; they are cleared on
    ''' the next ordinary row.
    ''' </summary>
    Dim blnLetzteWarPaketende As Boolean
    Dim blnInPaket As Boolean

    Dim dblPaketMenge As Double

    ''' <summary>
    ''' Stored for callers only; no calculation in this class reads it.
    ''' </summary>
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
    ''' True for row types that HierarchieHöher ranks above a plain position, that is hierarchy
    ''' stages.
    ''' </summary>
    Public Function ZeilenTyp_Hierarchiestufe() As Boolean
        Return HierarchieHöher(intAktZeilentyp, evrovanProjektauftrag.AuftragPositionsarten.Z_Pos)
    End Function

    Public Function GetZeilenTyp() As Short
        Return intAktZeilentyp
    End Function

    ''' <summary>
    ''' Rows inside a package, other than its start row, get the package start's number; every other
    ''' row gets the number stored one level up. Example: a level-0 position after a stage set at
    ''' level 1 returns that stage's LfdNummer.
    ''' </summary>
    Public Function ParentLfdNummer() As String
        If InPaket() And Not PaketAnfang() Then
            Return strParentLfdNummer(cIdxPaket)
        Else
            Return strParentLfdNummer(intAktLevel + 1)
        End If
    End Function

    ''' <summary>
    ''' The three-argument overload runs first so PaketAnfang already reflects the new Kennung when
    ''' deciding whether to store the counter in the package slot.
    ''' </summary>
    Public Sub SetKennung(ByVal ZeilenTyp As Integer, ByVal Kennung As Integer, ByVal LfdNummer As String, ByVal LfdZähler As Integer)
        SetKennung(ZeilenTyp, Kennung, LfdNummer)
        If PaketAnfang() Then
            intParentLfdZähler(cIdxPaket) = LfdZähler
        End If
        intParentLfdZähler(intAktLevel) = LfdZähler
    End Sub

    ''' <summary>
    ''' Runs the core overload first so the level and the package start test refer to the new row
    ''' before the number is stored.
    ''' </summary>
    Public Sub SetKennung(ByVal ZeilenTyp As Integer, ByVal Kennung As Integer, ByVal LfdNummer As String)
        SetKennung(ZeilenTyp, Kennung)
        If PaketAnfang() Then
            strParentLfdNummer(cIdxPaket) = LfdNummer
        Else
            If HierarchieHöher(ZeilenTyp, evrovanProjektauftrag.AuftragPositionsarten.Z_Pos) Then
                objColHStufen.Add(New clsPositionCheckHInfo(intAktLevel, AktAlternativ(), AktEventual(), LfdNummer))
            End If
        End If
        strParentLfdNummer(intAktLevel) = LfdNummer
    End Sub

    ''' <summary>
    ''' Call once per row in document order: every query reads the state left by the last call, and
    ''' inherited flags are only right when enclosing stages were set before the rows they contain.
    ''' </summary>
    Public Sub SetKennung(ByVal ZeilenTyp As Integer, ByVal Kennung As Integer)
        intAktZeilentyp = ZeilenTyp
        intAktKennung = Kennung
        intAktLevel = GetLevel(ZeilenTyp)
        blnAktAlternativ = AB_Pos_A(Kennung)
        blnAktEventual = AB_Pos_V(Kennung)
        blnAktOhneBerechnung = AB_OhneBerechnung(Kennung)

        blnStufeAlternativ(intAktLevel) = AB_Pos_A(Kennung)
        blnStufeEventual(intAktLevel) = AB_Pos_V(Kennung)
        blnStufeFix(intAktLevel) = AB_Pos_F(Kennung)
        blnStufeIgnorieren(intAktLevel) = AB_Pos_I(Kennung)
        blnStufePauschal(intAktLevel) = AB_IsPauschalArtikel(Kennung)
        blnStufeOhneBerechnung(intAktLevel) = AB_OhneBerechnung(Kennung)
        blnStufePrintLangtext(intAktLevel) = AB_Pos_LangtextDrucken(Kennung)

        intKennung(intAktLevel) = Kennung
        ' Example: a stage at level 2 marked alternative sets blnAlternativ(2), and the loop below
        ' copies it to levels 1 and 0; a later level-0 position without the flag then gets False
        ' Or blnAlternativ(1) = True.
        If intAktLevel < cHöchsteStufe Then
            blnAlternativ(intAktLevel) = AB_Pos_A(Kennung) Or blnAlternativ(intAktLevel + 1)
            blnEventual(intAktLevel) = AB_Pos_V(Kennung) Or blnEventual(intAktLevel + 1)
            blnFix(intAktLevel) = AB_Pos_F(Kennung) Or blnFix(intAktLevel + 1)
            blnIgnorieren(intAktLevel) = AB_Pos_I(Kennung) Or blnIgnorieren(intAktLevel + 1)
            blnPauschal(intAktLevel) = AB_IsPauschalArtikel(Kennung) Or blnPauschal(intAktLevel + 1)
            blnOhneBerechnung(intAktLevel) = AB_OhneBerechnung(Kennung) Or blnOhneBerechnung(intAktLevel + 1)
            blnStufePrintLangtext(intAktLevel) = AB_Pos_LangtextDrucken(Kennung) Or blnStufePrintLangtext(intAktLevel + 1)
        Else
            blnAlternativ(intAktLevel) = AB_Pos_A(Kennung)
            blnEventual(intAktLevel) = AB_Pos_V(Kennung)
            blnFix(intAktLevel) = AB_Pos_F(Kennung)
            blnIgnorieren(intAktLevel) = AB_Pos_I(Kennung)
            blnPauschal(intAktLevel) = AB_IsPauschalArtikel(Kennung)
            blnOhneBerechnung(intAktLevel) = AB_OhneBerechnung(Kennung)
        End If
        ' Overwrites all deeper levels with the current level's values so state left by rows under
        ' an earlier stage does not carry over to the rows that follow.
        Dim i As Integer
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

        ' A package start copies the cumulative flags and its Kennung into slot 8 and opens the
        ' package.
        If evrovanProjektauftrag.AB_IsPaketAnfang(Kennung) Then
            blnPaketAnfangAlternativ = AB_Pos_A(Kennung)
            blnPaketAnfangEventual = AB_Pos_V(Kennung)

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
        ElseIf evrovanProjektauftrag.AB_IsPaketEnde(Kennung) Then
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

    End Sub

    ''' <summary>
    ''' Counts the levels from GetLevel(intHierarchie) through index 7 whose own alternative flag is
    ''' set. Example: starting at level 3 with own flags set only at levels 4 and 6 gives 2; a start
    ''' index above 7 gives 0.
    ''' </summary>
    Public Function Anzahl_A_AbHierarchie(ByVal intHierarchie As Integer) As Integer
        Dim i As Integer
        Dim lngAnz As Integer
        Dim intIdx As Integer

        lngAnz = 0
        intIdx = GetLevel(intHierarchie)
        For i = intIdx To cHöchsteStufe + 1
            If blnStufeAlternativ(i) Then
                lngAnz += 1
            End If
        Next
        Return lngAnz
    End Function

    Public Function Anzahl_V_AbHierarchie(ByVal intHierarchie As Integer) As Integer
        Dim i As Integer
        Dim lngAnz As Integer
        Dim intIdx As Integer

        lngAnz = 0
        intIdx = GetLevel(intHierarchie)
        For i = intIdx To cHöchsteStufe + 1
            If blnStufeEventual(i) Then
                lngAnz += 1
            End If
        Next
        Return lngAnz
    End Function

    Public Function InPaket() As Boolean
        Return blnInPaket
    End Function

    Public Function PaketAnfangAlternativ() As Boolean
        Return blnPaketAnfangAlternativ
    End Function

    Public Function PaketAnfangEventual() As Boolean
        Return blnPaketAnfangEventual
    End Function

    Public Function PaketAlternativ() As Boolean
        Return blnAlternativ(cIdxPaket)
    End Function

    Public Function PaketEventual() As Boolean
        Return blnEventual(cIdxPaket)
    End Function


    Public Function PaketEnde() As Boolean
        Return AB_IsPaketEnde(intAktKennung)
    End Function

    Public Function PaketAnfang() As Boolean
        Return AB_IsPaketAnfang(intAktKennung)
    End Function

    ''' <summary>
    ''' True only when bits 4 and 256 of the package start's Kennung are both set; after the package
    ''' closes the stored Kennung is 0, so the result is False.
    ''' </summary>
    Public Function PaketEinzelpreiseDrucken() As Boolean
        Return (intKennung(cIdxPaket) And 4) <> 0 And (intKennung(cIdxPaket) And 256) <> 0
    End Function

    ''' <summary>
    ''' True only when bits 4 and 2 of the package start's Kennung are both set.
    ''' </summary>
    Public Function PaketOhneEinzelartikel() As Boolean
        Return (intKennung(cIdxPaket) And 4) <> 0 And (intKennung(cIdxPaket) And 2) <> 0
    End Function

    Public Function AktAlternativ() As Boolean
        Return blnAktAlternativ
    End Function

    Public Function AktEventual() As Boolean
        Return blnAktEventual
    End Function

    Public Function AktOhneBerechnung() As Boolean
        Return blnAktOhneBerechnung
    End Function

    ''' <summary>
    ''' When the row is not alternative itself but alternative and eventual both apply through its
    ''' level, the package or level 1, the first stage from level 1 upward with an own flag decides:
    ''' alternative first gives True, eventual first or neither gives False. Example: own eventual
    ''' at level 1 and own alternative at level 3 gives False. Otherwise the applicable flags are
    ''' ORed.
    ''' </summary>
    Public Function Alternativ() As Boolean
        If Not AktAlternativ() Then
            If (blnAlternativ(intAktLevel) Or blnAlternativ(cIdxPaket) Or blnAlternativ(1)) AndAlso (blnEventual(intAktLevel) Or blnEventual(cIdxPaket) Or blnEventual(1)) Then
                Dim i As Integer
                For i = 1 To cHöchsteStufe

                    If KennungHierarchiestufeAlternativ(i) Then
                        Return True
                    ElseIf KennungHierarchiestufeEventual(i) Then
                        Return False
                    End If
                Next
                Return False
            End If
        End If

        Return blnAlternativ(intAktLevel) Or blnAlternativ(cIdxPaket) Or blnAlternativ(1)
    End Function

    ''' <summary>
    ''' Mirrors Alternativ with the same tie-break, returning True when an eventual stage comes
    ''' first.
    ''' </summary>
    Public Function Eventual() As Boolean

        If Not AktEventual() Then
            If (blnAlternativ(intAktLevel) Or blnAlternativ(cIdxPaket) Or blnAlternativ(1)) AndAlso (blnEventual(intAktLevel) Or blnEventual(cIdxPaket) Or blnEventual(1)) Then
                Dim i As Integer
                For i = 1 To cHöchsteStufe

                    If KennungHierarchiestufeAlternativ(i) Then
                        Return False
                    ElseIf KennungHierarchiestufeEventual(i) Then
                        Return True
                    End If
                Next
                Return False
            End If
        End If
        Return blnEventual(intAktLevel) Or blnEventual(cIdxPaket) Or blnEventual(1)
    End Function

    ''' <summary>
    ''' Level 1 carries what the last row set at level 1 or above passed down, so ORing it with the
    ''' current level and the package slot covers the whole enclosing chain; the methods below
    ''' combine their flags the same way.
    ''' </summary>
    Public Function FixPreis() As Boolean
        Return blnFix(intAktLevel) Or blnFix(cIdxPaket) Or blnFix(1)
    End Function

    Public Function Ignorieren() As Boolean
        Return blnIgnorieren(intAktLevel) Or blnIgnorieren(cIdxPaket) Or blnIgnorieren(1)
    End Function

    Public Function Pauschal() As Boolean
        Return blnPauschal(intAktLevel) Or blnPauschal(cIdxPaket) Or blnPauschal(1)
    End Function

    Public Function PaketOhneBerechnung() As Boolean
        Return blnOhneBerechnung(cIdxPaket)
    End Function

    Public Function OhneBerechnung() As Boolean
        Return blnOhneBerechnung(intAktLevel) Or blnOhneBerechnung(cIdxPaket) Or blnOhneBerechnung(1)
    End Function

    Public Function LangtextDrucken() As Boolean
        Return blnStufePrintLangtext(intAktLevel) Or blnStufePrintLangtext(cIdxPaket) Or blnStufePrintLangtext(1)
    End Function


    ''' <summary>
    ''' Returns the own flag at one level; an index outside 0 to 8 raises IndexOutOfRangeException.
    ''' </summary>
    Public Function KennungHierarchiestufeAlternativ(ByVal HStufe As Integer) As Boolean
        Return blnStufeAlternativ(HStufe)
    End Function

    Public Function KennungHierarchiestufeEventual(ByVal HStufe As Integer) As Boolean
        Return blnStufeEventual(HStufe)
    End Function

    Public Function KennungHierarchiestufeOhneBerechnung(ByVal HStufe As Integer) As Boolean
        Return blnStufeOhneBerechnung(HStufe)
    End Function

    ''' <summary>
    ''' True if any level from 1 to 6 has the cumulative alternative flag; level 0 and the package
    ''' slot are not checked.
    ''' </summary>
    Public Function HierarchiestufeAlternativ() As Boolean
        Dim i As Short
        For i = 1 To cHöchsteStufe
            If blnAlternativ(i) Then
                Return True
            End If
        Next
        Return False
    End Function

    Public Function HierarchiestufeAlternativ(ByVal Hierarchiestufe As Integer) As Boolean
        Return blnAlternativ(Hierarchiestufe)
    End Function

    Public Function HierarchiestufeEventual() As Boolean
        Dim i As Short
        For i = 1 To cHöchsteStufe
            If blnEventual(i) Then
                Return True
            End If
        Next
        Return False
    End Function

    Public Function HierarchiestufeEventual(ByVal Hierarchiestufe As Integer) As Boolean
        Return blnEventual(Hierarchiestufe)
    End Function

    Public Function HierarchiestufeFixPreis(ByVal Hierarchiestufe As Integer) As Boolean
        Return blnFix(Hierarchiestufe)
    End Function

    Public Function HierarchiestufeIgnorieren(ByVal Hierarchiestufe As Integer) As Boolean
        Return blnIgnorieren(Hierarchiestufe)
    End Function

    Public Function HierarchiestufePauschal(ByVal Hierarchiestufe As Integer) As Boolean
        Return blnPauschal(Hierarchiestufe)
    End Function

    Public Function HierarchiestufeOhneBerechnung(ByVal Hierarchiestufe As Integer) As Boolean
        Return blnOhneBerechnung(Hierarchiestufe)
    End Function

    ''' <summary>
    ''' Starts every parent number as an empty string so ParentLfdNummer returns "" rather than
    ''' Nothing for levels not yet set.
    ''' </summary>
    Public Sub New()
        Dim i As Integer
        For i = 0 To UBound(strParentLfdNummer)
            strParentLfdNummer(i) = ""
        Next
    End Sub
End Class

''' <summary>
''' Snapshot of a hierarchy stage row taken in SetKennung: its level, its own alternative and
''' eventual flags at that moment and its LfdNummer.
''' </summary>
Public Class clsPositionCheckHInfo
    Dim strLfdNummer As String
    Dim blnAlternativ As Boolean
    Dim blnEventual As Boolean
    Dim intHStufe As Integer

    Public Property Alternativ() As Boolean
        Get
            Return blnAlternativ
        End Get
        Set(ByVal value As Boolean)
            blnAlternativ = value
        End Set
    End Property

    Public Property Eventual() As Boolean
        Get
            Return blnEventual
        End Get
        Set(ByVal value As Boolean)
            blnEventual = value
        End Set
    End Property

    Public Property LfdNummer() As String
        Get
            Return strLfdNummer
        End Get
        Set(ByVal value As String)
            strLfdNummer = value
        End Set
    End Property

    Public Property HStufe() As Integer
        Get
            Return intHStufe
        End Get
        Set(ByVal value As Integer)
            intHStufe = value
        End Set
    End Property

    Public Sub New(ByVal HStufe As Integer, ByVal Alternativ As Boolean _
                   , ByVal Eventual As Boolean, ByVal LfdNummer As String)
        Me.blnAlternativ = Alternativ
        blnEventual = Eventual
        Me.strLfdNummer = LfdNummer
        intHStufe = HStufe
    End Sub

End Class
