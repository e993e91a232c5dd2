' Builds an in-memory full-text index over items identified by a key of type T, and answers
' multi-word searches by phonetic prefix. CreateItemIndex splits text into words, converts each
' word to a phonetic string and passes it to AddKey, which files the item under that string in a
' sorted map. FindWort converts each search word the same way and uses the binary search in
' FindTeilKeys to collect every item whose indexed strings start with it. It returns only the
' items found for all search words. Option Compare Text makes the VB string operators in this
' file, such as = and >, compare case-insensitively.
Option Compare Text
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Public Class clsVolltextIndex(Of T)

    ''' <summary>
    ''' Maps each phonetic string to the items indexed under it. Both levels are sorted, which the
    ''' prefix search depends on, and this also keeps each item at most once per string.
    ''' </summary>
    Private objSL As New SortedList(Of String, SortedList(Of T, clsVolltextData(Of T)))
    Private strIndexName As String
    Private intDurchschnittlicheSuchwortlänge As Integer
    Private intMaxSuchwortlänge As Integer

    ''' <summary>
    ''' Sucheinträge für einen String erzeugen.
    ''' </summary>
    ''' <param name="ItemText">Zu indizierender ItemString</param>
    ''' <param name="VTD">Als Verweis auf dieses zu suchende Objekt</param>
    Sub CreateItemIndex(ByVal ItemText As String, VTD As clsVolltextData(Of T))
        Dim N As String
        Dim P As String()
        ' Punctuation and line breaks become spaces so that they separate words. String.Replace is
        ' ordinal, so these replacements and the filler words below are matched case-sensitively.
        N = ItemText.Replace(",", " ").Replace(".", " ").Replace(";", " ").Replace("!", " ").Replace("?", " ").Replace(vbLf, " ").Replace(vbCr, " ").Replace("-", " ").Replace("+", " ").Replace("/", " ")
        ' Filler words are removed only with a space on both sides, so they survive at the very
        ' start or end of the text. In "a und und b" only the first is removed, because the space
        ' consumed by the first match cannot start the second.
        N = N.Replace(" und ", " ").Replace(" ist ", " ").Replace(" in ", " ").Replace(" um ", " ").Replace(" zu ", " ").Replace(" hat ", " ")
        ' Splitting on single spaces yields empty strings wherever spaces repeat. These reach
        ' AddKey, which drops every empty key.
        P = N.Trim.Split(New Char(0) {" "c})
        For Each Wort As String In P
            AddKey(PhonetischeSuche.CreatePhoneticString(Wort).TrimEnd(), VTD)
        Next
    End Sub

    ''' <summary>
    ''' Einzelnen Schlüssel indizieren, alle Daten eintragen, die im Index sind.
    ''' </summary>
    ''' <param name="_Key">Der indizierte Key</param>
    ''' <param name="VTD">Das Objekt verweist auf das origin. Volltextobjekt</param>
    Public Sub AddKey(ByVal _Key As String, VTD As clsVolltextData(Of T))
        If _Key = "" Then Exit Sub
        Dim SL1 As SortedList(Of T, clsVolltextData(Of T)) = Nothing
        If objSL.TryGetValue(_Key, SL1) = False Then
            SL1 = New SortedList(Of T, clsVolltextData(Of T))
            SL1.Add(VTD.Key, VTD)
            objSL.Add(_Key, SL1)
        Else
            ' When an item's text contains the same word twice, the item is filed only once, and
            ' the first data object registered for its key of type T is kept.
            If SL1.ContainsKey(VTD.Key) = False Then
                SL1.Add(VTD.Key, VTD)
            End If
        End If
    End Sub

    ''' <summary>
    ''' W enthält die zu suchende Eingabe.
    ''' </summary>
    ''' <param name="W">Sucheingabe</param>
    Function FindWort(ByVal W As String) As SortedList(Of T, clsVolltextData(Of T))
        Dim P As String()
        Dim Keys As String
        Dim SLRes As SortedList(Of T, clsVolltextData(Of T))
        Dim Result As SortedList(Of T, clsVolltextData(Of T))
        Dim MasterSearch As New SortedList(Of T, T)
        Dim FindSteps As New List(Of SortedList(Of T, clsVolltextData(Of T)))
        Dim Minimum As SortedList(Of T, clsVolltextData(Of T))
        Dim Masterkey As Boolean
        P = W.Trim.Split(New Char(0) {" "c})
        For Each Wort As String In P
            Keys = PhonetischeSuche.CreatePhoneticString(Wort).TrimEnd()

            ' FindTeilKeys returns Nothing when no indexed string starts with this word. The whole
            ' search then returns an empty result, because every word must match.
            Dim IndexList As List(Of String) = FindTeilKeys(0, objSL.Count - 1, Keys)
            Dim I As Integer = 0
            If IndexList Is Nothing Then Return New SortedList(Of T, clsVolltextData(Of T))

            SLRes = Nothing
            Dim FindDatasets(IndexList.Count) As SortedList(Of T, clsVolltextData(Of T))
            Dim FindSteps2 As New List(Of SortedList(Of T, clsVolltextData(Of T)))
            For Each Key As String In IndexList
                Dim SL As SortedList(Of T, clsVolltextData(Of T)) = Nothing
                objSL.TryGetValue(Key, SL)
                If SL IsNot Nothing AndAlso SL.Count > 0 Then
                    If SLRes Is Nothing Then
                        ' Copies the stored list so that merging in the items of further matching
                        ' keys does not change the index itself.
                        SLRes = New SortedList(Of T, clsVolltextData(Of T))(SL)
                    Else
                        For Each Solldata As KeyValuePair(Of T, clsVolltextData(Of T)) In SL
                            If SLRes.ContainsKey(Solldata.Key) = False Then
                                SLRes.Add(Solldata.Key, Solldata.Value)
                            End If
                        Next
                    End If
                End If
            Next
            ' Keeps the smallest per-word result. For example, with 40 hits for the first word and
            ' 5 for the second, only the 5 are tested against the 40.
            If Minimum Is Nothing OrElse Minimum.Count > SLRes.Count Then
                Minimum = SLRes
            End If
            FindSteps.Add(SLRes)
        Next
        Result = New SortedList(Of T, clsVolltextData(Of T))
        ' Removed by reference so the smallest list is not checked against itself. Each remaining
        ' item must then appear in every other word's result to be returned.
        FindSteps.Remove(Minimum)
        For Each Res As KeyValuePair(Of T, clsVolltextData(Of T)) In Minimum
            Masterkey = True
            For Each DT As SortedList(Of T, clsVolltextData(Of T)) In FindSteps
                If DT.ContainsKey(Res.Key) = False Then
                    Masterkey = False
                    Exit For
                End If
            Next
            If Masterkey = True Then
                Result.Add(Res.Key, Res.Value)
            End If
        Next
        Return Result
    End Function

    ''' <summary>
    ''' Teilkey finden (alle Keys, die mit TeilKey beginnen
    ''' </summary>
    Private Function FindTeilKeys(ByVal L As Integer, ByVal R As Integer, ByVal TeilKey As String) As List(Of String)
        If L > R Then Return Nothing
        Dim Pos As Integer = Math.Floor((R + L) / 2)
        Dim CmpKey As String = objSL.Keys.ElementAt(Pos)

        ' Keys that share a prefix lie next to each other in sorted order. Once any match is hit,
        ' walking left to the first match and then right collects all of them.
        If CmpKey.StartsWith(TeilKey) Then
            Dim Liste As New List(Of String)
            Do While Pos >= 0 AndAlso objSL.Keys.ElementAt(Pos).StartsWith(TeilKey)
                Pos -= 1
            Loop
            Pos += 1
            Do While Pos < objSL.Count AndAlso objSL.Keys.ElementAt(Pos).StartsWith(TeilKey)
                Liste.Add(objSL.Keys.ElementAt(Pos))
                Pos += 1
            Loop
            Return Liste
        ElseIf CmpKey > TeilKey Then
            Return FindTeilKeys(L, Pos - 1, TeilKey)
        Else
            Return FindTeilKeys(Pos + 1, R, TeilKey)
        End If

    End Function

    Public Sub TestArtikelIndex()
        Dim DT As DataTable = SqlConnect.OpenDataset("SELECT Nummer,Text1,Text2,Text3 FROM Artikel").Tables(0)
        For Each DR As DataRow In DT.Rows
            CreateItemIndex(DR("Text1").ToString() & " " & DR("Text2").ToString() & " " & DR("Text3").ToString(), New clsVolltextData(Of T)(CType(DR("Nummer"), T)))
        Next
        Dim ASL As SortedList(Of T, clsVolltextData(Of T)) = FindWort("Waschtisch eckig")
    End Sub

    Public Sub TestProjektIndex()
        Dim DT As DataTable = SqlConnect.OpenDataset("SELECT AuftragNr,LfdZaehler,Kurz1,Kurz2,Kurz3,Langtext FROM Auftrag_Positionen_Angebot").Tables(0)
        For Each DR As DataRow In DT.Rows
            ' The key built here is the String "AuftragNr;LfdZaehler", so this test suits T =
            ' String.
            CreateItemIndex(DR("Kurz1").ToString() & " " & DR("Kurz2").ToString() & " " & DR("Kurz3").ToString(), New clsVolltextData(Of T)(CType(DR("AuftragNr") & ";" & DR("LfdZaehler").ToString, T)))
        Next
        ' The table is released before the interactive loop so that only the index stays in
        ' memory, and GC.Collect then forces a collection.
        DT.Dispose()
        DT = Nothing
        GC.Collect()
        Dim Suchpattern As String
        ' Prompts repeatedly and shows the hit count until the input is empty.
        Do
            Suchpattern = InputBox("Suchbegriffe", "")
            If Suchpattern <> "" Then
                Dim Treffer As SortedList(Of T, clsVolltextData(Of T)) = FindWort(Suchpattern)

                MsgBox(Treffer.Count & " Treffer")
            End If
        Loop Until Suchpattern = ""
    End Sub

    Public Function Open() As Boolean
        Return True
    End Function

    Public Sub Close()
    End Sub

    Sub New(ByVal IndexName As String)
        strIndexName = IndexName
    End Sub

    ''' <summary>
    ''' Item record holding the key the item is stored under and that key's ToString text.
    ''' </summary>
    Public Class clsVolltextData(Of T2)
        Public Overridable Property DataString As String
        Public Overridable Property Key As T2
        Public Sub New(ByVal K As T2)
            Key = K
            DataString = K.ToString()
        End Sub
    End Class

End Class
