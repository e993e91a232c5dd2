' Maps position markers between integer bit flags and letter codes. In PositionsKennungen each
' single letter owns one bit (E 1, O 2, B 4, V 8, A 16, P 32, L 64, I 128, D 256, F 512, K 1024),
' and the multi-letter entries are allowed combinations whose numbers are the sums of their
' letters' bits. KennungStringAufbauen and AB_KennungStringCheck translate between a whole number
' and its combined code through that table, while KennungStringAufbauenGeerbte spells out the
' single letters that a number contains. The AB_ helpers test individual bits directly, and
' FormatID turns the E and B bits plus a position type into a small format number. Option Compare
' Text makes string comparisons in this file ignore case.
Option Compare Text

''' <summary>
''' One table entry: the flag value, its letter code, an optional label for drop-down lists and the
''' WaehlbarAlsGAEBBieter flag.
''' </summary>
Public Class clsPositionsKennung

    ''' <summary>
    ''' Leaves WaehlbarAlsGAEBBieter False; in the table only F (512) and K (1024) pass True through
    ''' the four-argument constructor.
    ''' </summary>
    Sub New(ByVal Kennung As Integer, ByVal KennungString As String, ByVal ADropDownText As String)
        Me.New(Kennung, KennungString, ADropDownText, False)
    End Sub

    ''' <summary>
    ''' Every other constructor chains to this one, so this is the only place the properties are
    ''' assigned.
    ''' </summary>
    Public Sub New(ByVal Kennung As Integer, ByVal KennungString As String, ByVal ADropDownText As String, ByVal WaehlbarAlsGAEBBieter As Boolean)
        Me.Kennung = Kennung
        Me.KennungString = KennungString
        Me.DropDownText = ADropDownText
        Me.WaehlbarAlsGAEBBieter = WaehlbarAlsGAEBBieter
    End Sub

    ''' <summary>
    ''' Used for the combination entries and for entry 0, which get an empty DropDownText and
    ''' WaehlbarAlsGAEBBieter False.
    ''' </summary>
    Sub New(Kennung As Integer, KennungString As String)
        Me.New(Kennung, KennungString, "", False)
    End Sub
    Public Property Kennung As Integer
    Public Property KennungString As String
    Public Property DropDownText As String
    Public Property WaehlbarAlsGAEBBieter As Boolean
End Class

Public Class PositionKennungsverarbeitung

    ''' <summary>
    ''' Builds new objects on every call, so a caller that changes an entry does not affect later
    ''' calls, and each lookup below pays for the whole construction. The result is typed Array, so
    ''' callers walk it with For Each.
    ''' </summary>
    Public Shared Function PositionsKennungen() As Array
        ' Single letters come first and define the bits. The rest are sums of their letters, for
        ' example 14 "BVO" = 4 + 8 + 2 and 1760 "KPFLI" = 1024 + 32 + 512 + 64 + 128. Leading
        ' zeros do not change the decimal value. Order matters, because lookups take the first
        ' match and KennungStringAufbauenGeerbte emits letters in this order. Entry 0 with a
        ' single space stands for no marker.
        Dim _Kennungen() As clsPositionsKennung = New clsPositionsKennung() { _
                New clsPositionsKennung(0, " "), _
                New clsPositionsKennung(1, "E", "Paket Ende"), _
                New clsPositionsKennung(4, "B", "Paket Anfang"), _
                New clsPositionsKennung(16, "A", "Alternativ"), _
                New clsPositionsKennung(8, "V", "Eventual"), _
                New clsPositionsKennung(128, "I", "Ignorieren"), _
                New clsPositionsKennung(32, "P", "Pauschal"), _
                New clsPositionsKennung(64, "L", "Langtext"), _
                New clsPositionsKennung(1024, "K", "Ohne Berechnung", True), _
                New clsPositionsKennung(256, "D", "Einzelpreise"), _
                New clsPositionsKennung(512, "F", "Fixpreis", True), _
                New clsPositionsKennung(0002, "O", "ohne Einzelartikel"), _
                New clsPositionsKennung(0000006, "BO"), _
                New clsPositionsKennung(0000012, "BV"), _
                New clsPositionsKennung(0000014, "BVO"), _
                New clsPositionsKennung(0000020, "BA"), _
                New clsPositionsKennung(0000022, "BAO"), _
                New clsPositionsKennung(0000040, "VP"), _
                New clsPositionsKennung(0000048, "AP"), _
                New clsPositionsKennung(0000065, "EL"), _
                New clsPositionsKennung(0000068, "BL"), _
                New clsPositionsKennung(0000070, "BOL"), _
                New clsPositionsKennung(0000072, "VL"), _
                New clsPositionsKennung(0000076, "BVL"), _
                New clsPositionsKennung(0000078, "BOVL"), _
                New clsPositionsKennung(0000080, "AL"), _
                New clsPositionsKennung(0000084, "BAL"), _
                New clsPositionsKennung(0000086, "BOAL"), _
                New clsPositionsKennung(0000104, "VLP"), _
                New clsPositionsKennung(0000112, "ALP"), _
                New clsPositionsKennung(0000129, "IE"), _
                New clsPositionsKennung(0000132, "BI"), _
                New clsPositionsKennung(0000134, "IBO"), _
                New clsPositionsKennung(0000136, "IV"), _
                New clsPositionsKennung(0000140, "IBV"), _
                New clsPositionsKennung(0000144, "IA"), _
                New clsPositionsKennung(0000148, "IBA"), _
                New clsPositionsKennung(0000150, "IBOA"), _
                New clsPositionsKennung(0000160, "IP"), _
                New clsPositionsKennung(0000168, "IVP"), _
                New clsPositionsKennung(0000176, "IAP"), _
                New clsPositionsKennung(0000192, "IL"), _
                New clsPositionsKennung(0000193, "IEL"), _
                New clsPositionsKennung(0000196, "IBL"), _
                New clsPositionsKennung(0000198, "IBLO"), _
                New clsPositionsKennung(0000200, "IVL"), _
                New clsPositionsKennung(0000204, "IBVL"), _
                New clsPositionsKennung(0000206, "IBOVL"), _
                New clsPositionsKennung(0000208, "IAL"), _
                New clsPositionsKennung(0000212, "IBAL"), _
                New clsPositionsKennung(0000214, "IBOAL"), _
                New clsPositionsKennung(0000224, "ILP"), _
                New clsPositionsKennung(0000232, "IVLP"), _
                New clsPositionsKennung(0000240, "IALP"), _
                New clsPositionsKennung(0000260, "BD"), _
                New clsPositionsKennung(0000268, "BVD"), _
                New clsPositionsKennung(0000332, "BVLD"), _
                New clsPositionsKennung(0000276, "BAD"), _
                New clsPositionsKennung(0000388, "BID"), _
                New clsPositionsKennung(0000324, "BLD"), _
                New clsPositionsKennung(0000340, "BALD"), _
                New clsPositionsKennung(0000388, "BID"), _
                New clsPositionsKennung(0000396, "BIVD"), _
                New clsPositionsKennung(0000404, "BIAD"), _
                New clsPositionsKennung(0000452, "BILD"), _
                New clsPositionsKennung(0000460, "BIVLD"), _
                New clsPositionsKennung(0000468, "BAILD"), _
                New clsPositionsKennung(0000096, "PL"), _
                New clsPositionsKennung(0000608, "PLF"), _
                New clsPositionsKennung(0000672, "IPF"), _
                New clsPositionsKennung(0000648, "IVF"), _
                New clsPositionsKennung(0000544, "PF"), _
                New clsPositionsKennung(0000640, "IF"), _
                New clsPositionsKennung(0000520, "VF"), _
                New clsPositionsKennung(0000528, "AF"), _
                New clsPositionsKennung(0000704, "ILF"), _
                New clsPositionsKennung(0000584, "VLF"), _
                New clsPositionsKennung(0000592, "ALF"), _
                New clsPositionsKennung(0000616, "VPLF"), _
                New clsPositionsKennung(0000736, "ILPF"), _
                New clsPositionsKennung(0000624, "ALPF"), _
                New clsPositionsKennung(0000516, "BF"), _
                New clsPositionsKennung(0000772, "BDF"), _
                New clsPositionsKennung(0000518, "BOF"), _
                New clsPositionsKennung(0000526, "BVOF"), _
                New clsPositionsKennung(0000534, "BAOF"), _
                New clsPositionsKennung(0000524, "BVF"), _
                New clsPositionsKennung(0000532, "BAF"), _
                New clsPositionsKennung(0000580, "BLF"), _
                New clsPositionsKennung(0000836, "BLDF"), _
                New clsPositionsKennung(0000582, "BOLF"), _
                New clsPositionsKennung(0000590, "BVOLF"), _
                New clsPositionsKennung(0000598, "BAOLF"), _
                New clsPositionsKennung(0000588, "BVLF"), _
                New clsPositionsKennung(0000596, "BALF"), _
                New clsPositionsKennung(0000708, "BILF"), _
                New clsPositionsKennung(0000964, "BILDF"), _
                New clsPositionsKennung(0000710, "BIOLF"), _
                New clsPositionsKennung(0000718, "BIVOLF"), _
                New clsPositionsKennung(0000726, "BIAOLF"), _
                New clsPositionsKennung(0000716, "BIVLF"), _
                New clsPositionsKennung(0000724, "BIALF"), _
                New clsPositionsKennung(0000513, "EF"), _
                New clsPositionsKennung(0000521, "EVF"), _
                New clsPositionsKennung(0000529, "EAF"), _
                New clsPositionsKennung(0000577, "ELF"), _
                New clsPositionsKennung(0000585, "EVLF"), _
                New clsPositionsKennung(0000593, "EALF"), _
                New clsPositionsKennung(0000705, "EILF"), _
                New clsPositionsKennung(0000713, "EIVLF"), _
                New clsPositionsKennung(0000721, "EIALF"), _
                New clsPositionsKennung(00001028, "BK"), _
                New clsPositionsKennung(00001284, "BKD"), _
                New clsPositionsKennung(00001030, "BKO"), _
                New clsPositionsKennung(00001092, "BKL"), _
                New clsPositionsKennung(00001348, "BKDL"), _
                New clsPositionsKennung(00001094, "BKOL"), _
                New clsPositionsKennung(00001025, "EK"), _
                New clsPositionsKennung(00001089, "EKL"), _
                New clsPositionsKennung(00001088, "KL"), _
                New clsPositionsKennung(00001056, "KP"), _
                New clsPositionsKennung(00001540, "BKF"), _
                New clsPositionsKennung(00001796, "BKDF"), _
                New clsPositionsKennung(00001030, "BKO"), _
                New clsPositionsKennung(00001604, "BKLF"), _
                New clsPositionsKennung(00001606, "BKOLF"), _
                New clsPositionsKennung(00001537, "EKF"), _
                New clsPositionsKennung(00001601, "EKLF"), _
                New clsPositionsKennung(00001600, "KLF"), _
                New clsPositionsKennung(00001568, "KPF"), _
                New clsPositionsKennung(00000576, "LF"), _
                New clsPositionsKennung(00001632, "KPFL"), _
                New clsPositionsKennung(00001760, "KPFLI"), _
                New clsPositionsKennung(00001032, "VK"), _
                New clsPositionsKennung(00001040, "AK")}
        PositionsKennungen = _Kennungen
    End Function

    ''' <summary>
    ''' Collects, in table order, every one-character entry whose bits are all present in Kennung.
    ''' Combination entries fail the length test. Entry 0 " " always passes, because 0 And x is 0,
    ''' so the result starts with a space. Kennung 6 gives " BO": B (4) and O (2) match and nothing
    ''' else does. Bits owned by no single letter add nothing.
    ''' </summary>
    Public Shared Function KennungStringAufbauenGeerbte(ByVal Kennung As Integer) As String
        Dim _Kenn As clsPositionsKennung
        Dim _PosKennung As Array
        _PosKennung = PositionsKennungen()
        KennungStringAufbauenGeerbte = ""
        For Each _Kenn In _PosKennung
            If (_Kenn.KennungString.Length = 1 AndAlso (_Kenn.Kennung And Kennung) = _Kenn.Kennung) Then
                KennungStringAufbauenGeerbte = KennungStringAufbauenGeerbte & _Kenn.KennungString
            End If
        Next
    End Function

    ''' <summary>
    ''' Exact lookup of the combined code. Unlike the function above, it finds nothing for a value
    ''' missing from the table and then returns " ", the same text as for 0. For example, 260
    ''' returns "BD", while 3 (E plus O) is not listed and returns " ".
    ''' </summary>
    Public Shared Function KennungStringAufbauen(ByVal Kennung As Integer) As String
        Dim _Kenn As clsPositionsKennung
        Dim _PosKennung As Array
        _PosKennung = PositionsKennungen()
        For Each _Kenn In _PosKennung
            If (_Kenn.Kennung = Kennung) Then
                Return _Kenn.KennungString
            End If
        Next
        Return " "
    End Function

    ''' <summary>
    ''' Overload that checks against the built-in table from PositionsKennungen.
    ''' </summary>
    Public Shared Function AB_KennungStringCheck(ByRef KennungSt As String,
                                                 ByRef Kennung As Integer) As Boolean
        Return AB_KennungStringCheck(PositionsKennungen(), KennungSt, Kennung)
    End Function

    ''' <summary>
    ''' Normalises a marker in both directions. A non-blank KennungSt is summed letter by letter
    ''' into a number, and a blank one falls back to the incoming Kennung. That number must then
    ''' match an entry of objKennungen exactly. On success both ByRef arguments are overwritten from
    ''' that entry, so "OB" comes back as "BO" with 6. The function returns False and resets both
    ''' arguments when a letter is unknown or the sum has no entry.
    ''' </summary>
    Public Shared Function AB_KennungStringCheck(objKennungen As Array, ByRef KennungSt As String, ByRef Kennung As Integer) As Boolean
        Dim i As Integer
        Dim _Ergebnis As Integer
        Dim _KennString As String
        Dim _Kennungen As New Collection
        Dim _Kenn As clsPositionsKennung

        ' Because of Trim, a string of spaces such as the " " produced for 0 counts as blank, and
        ' the incoming number is used instead.
        If Trim(KennungSt) <> "" Then
            ' The map is keyed by letter; E to D carry the same values as the single-letter table
            ' entries.
            _Kennungen.Add(1, "E")
            _Kennungen.Add(2, "O")
            _Kennungen.Add(4, "B")
            _Kennungen.Add(8, "V")
            _Kennungen.Add(16, "A")
            _Kennungen.Add(32, "P")
            _Kennungen.Add(64, "L")
            _Kennungen.Add(128, "I")
            _Kennungen.Add(256, "D")
            ' F, K and U take their bits from TypEvrovanPositionKennung rather than from
            ' literals.
            _Kennungen.Add(TypEvrovanPositionKennung.S_F, "F")
            _Kennungen.Add(TypEvrovanPositionKennung.S_K, "K")
            _Kennungen.Add(TypEvrovanPositionKennung.S_U, "U")
            _KennString = Trim(KennungSt)
            ' Letters are added, not combined with Or, so a repeated letter counts twice: "BB"
            ' sums to 8 and is returned as "V".
            For i = 1 To Len(_KennString)
                Try
                    ' Collection.Item throws for a key that was never added, and that is how an
                    ' unknown character is detected.
                    _Ergebnis += _Kennungen.Item(Mid(_KennString, i, 1))
                Catch ex As Exception
                    ' The first rejected character ends the check at once with both arguments
                    ' cleared.
                    Kennung = 0
                    KennungSt = " "
                    Return False
                End Try
            Next i
        Else
            ' Blank text: the number the caller already holds is checked against the table and its
            ' code is filled in.
            _Ergebnis = Kennung
        End If

        ' The first exact match wins.
        For Each _Kenn In objKennungen
            If _Kenn.Kennung = _Ergebnis Then
                KennungSt = _Kenn.KennungString
                Kennung = _Ergebnis
                Return True
            End If
        Next
        KennungSt = 0
        Kennung = 0
        Return False
    End Function

    ''' <summary>
    ''' Picks a format number from the marker bits first and the position type second, so E takes
    ''' precedence over B and both over every type rule. For example, a Z_Zuschlag with E set gives
    ''' 8, and with neither E nor B gives 6. Z_HStufe3, Z_Los, Z_Abschnitt and Z_Hauptabschnitt all
    ''' give 3, and unlisted types give 0. The result is an Integer boxed as Object.
    ''' </summary>
    Public Shared Function FormatID(PosType As AuftragPositionsarten, Kennung As TypEvrovanPositionKennung) As Object
        If (Kennung And TypEvrovanPositionKennung.S_E) = TypEvrovanPositionKennung.S_E Then
            If PosType = AuftragPositionsarten.Z_Zuschlag Or PosType = AuftragPositionsarten.Z_EUR_Zuschlag Then
                Return 8
            Else
                Return 7
            End If
        ElseIf (Kennung And TypEvrovanPositionKennung.S_B) = TypEvrovanPositionKennung.S_B Then
            Return 1
        ElseIf PosType = AuftragPositionsarten.Z_Titel Or PosType = AuftragPositionsarten.Z_HStufe1 Then
            Return 2
        ElseIf PosType = AuftragPositionsarten.Z_HStufe2 Or
         PosType = AuftragPositionsarten.Z_HStufe3 Or
         PosType = AuftragPositionsarten.Z_HStufe4 Or
         PosType = AuftragPositionsarten.Z_HStufe5 Then
            Return 3
        ElseIf PosType = AuftragPositionsarten.Z_Los Or
         PosType = AuftragPositionsarten.Z_Abschnitt Or
         PosType = AuftragPositionsarten.Z_Hauptabschnitt Then
            Return 3
        ElseIf PosType = AuftragPositionsarten.Z_Fremdleistung Then
            Return 4
        ElseIf PosType = AuftragPositionsarten.Z_StundenLohn Then
            Return 5
        ElseIf PosType = AuftragPositionsarten.Z_Zuschlag Or PosType = AuftragPositionsarten.Z_EUR_Zuschlag Then
            Return 6
        Else
            Return 0
        End If
    End Function


    ''' <summary>
    ''' Each helper below tests fixed bits of Kennung and ignores all others; for example
    ''' AB_Pos_A(48 "AP") is True.
    ''' </summary>
    Shared Function AB_Pos_A(ByVal Kennung As Integer) As Boolean
        AB_Pos_A = 0 <> (16 And Kennung)
    End Function

    Shared Function AB_Pos_V(ByVal Kennung As Integer) As Boolean
        AB_Pos_V = 0 <> (Kennung And 8)
    End Function

    Shared Function AB_Pos_I(ByVal Kennung As Integer) As Boolean
        AB_Pos_I = 128 = (Kennung And 128)
    End Function

    ''' <summary>
    ''' Tests the same bit as AB_IsFixpreisArtikel.
    ''' </summary>
    Shared Function AB_Pos_F(ByVal Kennung As Integer) As Boolean
        AB_Pos_F = 512 = (Kennung And 512)
    End Function

    ''' <summary>
    ''' Tests the same bit as AB_EinzelArtikelMitLangtext.
    ''' </summary>
    Shared Function AB_Pos_LangtextDrucken(ByVal Kennung As Integer) As Boolean
        AB_Pos_LangtextDrucken = 64 = (Kennung And 64)
    End Function

    ''' <summary>
    ''' Needs both B (4) and D (256): 260 "BD" is True, 256 alone is False.
    ''' </summary>
    Shared Function AB_PaketEinzelpreiseDrucken(ByVal Kennung As Integer) As Boolean
        AB_PaketEinzelpreiseDrucken = (4 = (Kennung And 4)) And (256 = (Kennung And 256))
    End Function

    ''' <summary>
    ''' True for any value containing B, such as 1028 "BK".
    ''' </summary>
    Shared Function AB_IsPaketAnfang(ByVal Kennung As Integer) As Boolean
        AB_IsPaketAnfang = 0 <> (Kennung And 4)
    End Function

    Shared Function AB_IsPaketEnde(ByVal Kennung As Integer) As Boolean
        AB_IsPaketEnde = 0 <> (Kennung And 1)
    End Function

    ''' <summary>
    ''' Needs both B (4) and O (2): 6 "BO" and 22 "BAO" are True, 2 alone is False.
    ''' </summary>
    Shared Function AB_PaketOhneEinzelArtikel(ByVal Kennung As Integer) As Boolean
        AB_PaketOhneEinzelArtikel = ((Kennung And 4) = 4) And ((Kennung And 2) = 2)
    End Function

    Shared Function AB_EinzelArtikelMitLangtext(ByVal Kennung As Integer) As Boolean
        AB_EinzelArtikelMitLangtext = 0 <> (Kennung And 64)
    End Function

    Shared Function AB_IsPauschalArtikel(ByVal Kennung As Integer) As Boolean
        AB_IsPauschalArtikel = 32 = (Kennung And 32)
    End Function

    Shared Function AB_IsFixpreisArtikel(ByVal Kennung As Integer) As Boolean
        AB_IsFixpreisArtikel = 512 = (Kennung And 512)
    End Function

    ''' <summary>
    ''' Tests the K bit 1024: 1028 "BK" is True, 4 is False.
    ''' </summary>
    Public Shared Function AB_OhneBerechnung(ByVal Kennung As Integer) As Boolean
        AB_OhneBerechnung = 1024 = (Kennung And 1024)
    End Function

End Class
