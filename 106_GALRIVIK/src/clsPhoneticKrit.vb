''' <summary>
''' Expands a search term into alike-sounding spelling variants and joins them into one query
''' string. CreatePhoneticString empties the shared result list and normalises the input. It then
''' tests a fixed series of letter groups, and for each group present it adds copies of the
''' normalised input with every occurrence of that group swapped for an alternative. addString keeps
''' the list in insertion order without repeats, and getFinalString prefixes each variant with the
''' criterion text, turns spaces into OR terms and passes the result through
''' objStrings.DoppelteStringsEntfernen.
''' </summary>
Public Class clsPhoneticKrit

    ''' <summary>
    ''' Variants gathered by one call, held as a field so addString can reach it; this is why
    ''' CreatePhoneticString must clear it first, or an earlier term's variants would leak into this
    ''' query.
    ''' </summary>
    Private listErgebnis As New List(Of String)
    Private objStrings As New clsString

    Public Function CreatePhoneticString(ByVal str As String, ByVal krit As String) As String
        listErgebnis.Clear()
        ' Every rule below tests and replaces against this one normalised string, never against an
        ' earlier variant, so each variant differs from the input in one pattern only: "Meier"
        ' becomes "MEIER" and the EI rule adds MEYER, MAIER, MAYER, MEJER and MAJER.
        str = UCase(Replace(str, "?", ""))
        ' Added first so the unchanged input always leads both the list and the query.
        addString(str)
        ' Umlaut and ß forms are spelled out here, and the reverse rules further down fold
        ' spelled-out forms back, so either way of typing finds both.
        If str.Contains("Ä") Then
            addString(Replace(str, "Ä", "AE"))
        End If
        If str.Contains("Ö") Then
            addString(Replace(str, "Ö", "OE"))
        End If
        If str.Contains("Ü") Then
            addString(Replace(str, "Ü", "UE"))
        End If
        If str.Contains("ß") Then
            addString(Replace(str, "ß", "SS"))
        End If
        If str.Contains("AE") Then
            addString(Replace(str, "AE", "Ä"))
        End If
        If str.Contains("OE") Then
            addString(Replace(str, "OE", "Ö"))
        End If
        If str.Contains("UE") Then
            addString(Replace(str, "UE", "Ü"))
        End If
        If str.Contains("SS") Then
            addString(Replace(str, "SS", "ß"))
        End If
        ' AI, AY, EI, EY, AJ and EJ each map to the other five, so any member of this group yields
        ' the whole group.
        If str.Contains("AI") Then
            addString(Replace(str, "AI", "EY"))
            addString(Replace(str, "AI", "AY"))
            addString(Replace(str, "AI", "EI"))
            addString(Replace(str, "AI", "EJ"))
            addString(Replace(str, "AI", "AJ"))
        End If
        If str.Contains("AY") Then
            addString(Replace(str, "AY", "EY"))
            addString(Replace(str, "AY", "AI"))
            addString(Replace(str, "AY", "EI"))
            addString(Replace(str, "AY", "EJ"))
            addString(Replace(str, "AY", "AJ"))
        End If
        If str.Contains("EI") Then
            addString(Replace(str, "EI", "EY"))
            addString(Replace(str, "EI", "AI"))
            addString(Replace(str, "EI", "AY"))
            addString(Replace(str, "EI", "EJ"))
            addString(Replace(str, "EI", "AJ"))
        End If
        If str.Contains("EY") Then
            addString(Replace(str, "EY", "EI"))
            addString(Replace(str, "EY", "AI"))
            addString(Replace(str, "EY", "AY"))
            addString(Replace(str, "EY", "EJ"))
            addString(Replace(str, "EY", "AJ"))
        End If
        If str.Contains("AJ") Then
            addString(Replace(str, "AJ", "EI"))
            addString(Replace(str, "AJ", "AI"))
            addString(Replace(str, "AJ", "AY"))
            addString(Replace(str, "AJ", "EJ"))
            addString(Replace(str, "AJ", "EY"))
        End If
        If str.Contains("EJ") Then
            addString(Replace(str, "EJ", "EI"))
            addString(Replace(str, "EJ", "AI"))
            addString(Replace(str, "EJ", "AY"))
            addString(Replace(str, "EJ", "EY"))
            addString(Replace(str, "EJ", "AJ"))
        End If
        ' OI/OY/OJ and UI/UY/UJ form two smaller groups that map among themselves in the same way.
        If str.Contains("OI") Then
            addString(Replace(str, "OI", "OY"))
            addString(Replace(str, "OI", "OJ"))
        End If
        If str.Contains("OY") Then
            addString(Replace(str, "OY", "OI"))
            addString(Replace(str, "OY", "OJ"))
        End If
        If str.Contains("OJ") Then
            addString(Replace(str, "OJ", "OI"))
            addString(Replace(str, "OJ", "OY"))
        End If
        If str.Contains("UI") Then
            addString(Replace(str, "UI", "UY"))
            addString(Replace(str, "UI", "UJ"))
        End If
        If str.Contains("UY") Then
            addString(Replace(str, "UY", "UI"))
            addString(Replace(str, "UY", "UJ"))
        End If
        If str.Contains("UJ") Then
            addString(Replace(str, "UJ", "UY"))
            addString(Replace(str, "UJ", "UI"))
        End If
        ' X, CHS and CKS are interchangeable in every direction.
        If str.Contains("X") Then
            addString(Replace(str, "X", "CHS"))
            addString(Replace(str, "X", "CKS"))
        End If
        If str.Contains("CHS") Then
            addString(Replace(str, "CHS", "X"))
            addString(Replace(str, "CHS", "CKS"))
        End If
        If str.Contains("CKS") Then
            addString(Replace(str, "CKS", "X"))
            addString(Replace(str, "CKS", "CHS"))
        End If
        If str.Contains("EE") Then
            addString(Replace(str, "EE", "EH"))
        End If
        If str.Contains("EH") Then
            addString(Replace(str, "EH", "EE"))
        End If
        If str.Contains("CZ") Then
            addString(Replace(str, "CZ", "Z"))
            addString(Replace(str, "CZ", "TZ"))
            addString(Replace(str, "CZ", "TSCH"))
        End If
        If str.Contains("TZ") Then
            addString(Replace(str, "TZ", "Z"))
            addString(Replace(str, "TZ", "CZ"))
        End If
        ' This also fires when Z occurs only inside TZ or CZ, so for "SCHULTZ" it adds SCHULTTZ
        ' and SCHULTCZ besides the SCHULZ and SCHULCZ from the TZ rule.
        If str.Contains("Z") Then
            addString(Replace(str, "Z", "TZ"))
            addString(Replace(str, "Z", "CZ"))
        End If
        If str.Contains("TSCH") Then
            addString(Replace(str, "TSCH", "CZ"))
        End If
        ' Only the doubled-to-single direction exists, so a single L never gains an LL variant.
        If str.Contains("LL") Then
            addString(Replace(str, "LL", "L"))
        End If
        If str.Contains("MAC") Then
            addString(Replace(str, "MAC", "MC"))
        End If
        If str.Contains("MC") Then
            addString(Replace(str, "MC", "MAC"))
        End If

        Return getFinalString(listErgebnis, krit)
    End Function

    ''' <summary>
    ''' Adds str unless an identical string is already present, so a rule that reproduces the input
    ''' or an earlier variant adds nothing and order of first appearance is kept.
    ''' </summary>
    Private Sub addString(ByVal str As String)
        If listErgebnis.Count = 0 Then
            listErgebnis.Add(str)
        Else
            If Not listErgebnis.Contains(str) Then
                listErgebnis.Add(str)
            End If
        End If
    End Sub

    Private Function getFinalString(ByVal list As List(Of String), ByVal krit As String)
        Dim str As String = ""

        For i = 0 To list.Count - 1
            ' Each variant gets krit in front and "* " behind, and each inner space becomes " OR "
            ' plus krit; with krit "N=" the variant "VAN DYK" becomes "N=VAN OR N=DYK* ", so only
            ' the last word carries the asterisk.
            str = str & Replace(krit & list.Item(i), " ", " OR " & krit) & "* "
        Next

        str = objStrings.DoppelteStringsEntfernen(str)

        Return str
    End Function


End Class
